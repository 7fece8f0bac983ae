' Ribbon, menu and reminder handlers for the main form. All string comparisons here ignore case
' because of Option Compare Text; this matters for the menu name and text matching. At startup,
' TodayScadules checks the licence expiry and then runs the check-out, check-in and instalment
' reminder queries that the user has enabled. Each query fills a shared DataTable field, and when
' rows come back it shows and captions a ribbon button. Most ribbon clicks open another form, and
' several pass an invoice-type constant or a signed code read from an input box.
Option Compare Text
Imports Belroro.net.PublicTools
Imports PelvaVel
Imports PelvaVel.LocalSets
Imports PelvaVel.MySqlServer
Imports Belroro.net.LockCls
Imports PelvaVel.MySetting
Imports PosInterface
Imports SmsIrRestful
Imports SSP1126.PcPos
Imports PelvaVel.myTools
Imports POS_PC_v3
Imports System.Timers
Imports Elnotec.Net.PluginCommand
Imports QuaneRel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Partial Public Class MainForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Declare"
#End Region
#Region "ToolBarMenu"
    Private Sub ToolBarMenu_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs)
        Try

        Catch ex As Exception
            ' Builds the error report from the exception and the reflected current method, so the
            ' report names this handler without a hard-coded string.
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub


#End Region
#Region "SideMenu"

    Private Sub SideMenu_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs)
        Try

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' Returns straight away unless the lock grants the shortcuts-and-menus feature.
    ''' </summary>
    Private Sub SaveAllUsersMenu()
        Try
            If AppVar.LockInfo.CheckFeature(LockCls.Feature.Shortcuts_Menus) = False Then Exit Sub
        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.ErrInSaveUserMenus, False)
        End Try
    End Sub

    ''' <summary>
    ''' Reads two program-level settings, one for the side bar and one for the tool bar, and looks
    ''' up each stored menu entry.
    ''' </summary>
    Private Sub LoadAllUsersMenu()
        Try
            Dim menuNames As String = SqlGetSetting("Style.UserMenuSideBar", "", SettingType.Program, "UserMenuSideBar")
            If menuNames <> "" Then
                ' The setting holds semicolon-separated triples of name, text and owner text, so
                ' the field count must be a multiple of three. For example, "a;b;c;d;e;f" gives
                ' two lookups.
                Dim a() As String = menuNames.Split(";"c)
                For i As Integer = 0 To a.GetUpperBound(0) Step 1
                    Dim MN As ToolStripMenuItem = FindMenu(a(i), a(i + 1), a(i + 2))
                    ' The loop's Next adds one more, so the index moves three places each pass and
                    ' lands on the next triple's first field.
                    i = i + 2
                    If MN IsNot Nothing Then

                    End If
                Next
            End If
            ' Same triple format as the side-bar setting, read from a separate key.
            menuNames = SqlGetSetting("Style.UserMenuToolBar", "", SettingType.Program, "UserMenuToolBar")
            If menuNames <> "" Then
                Dim a() As String = menuNames.Split(";"c)
                For i As Integer = 0 To a.GetUpperBound(0) Step 1
                    Dim MN As ToolStripMenuItem = FindMenu(a(i), a(i + 1), a(i + 2))
                    i = i + 2
                    If MN IsNot Nothing Then

                    End If
                Next
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, My.Resources.ErrInCreateUserMenus, False)
        End Try
    End Sub

    Private Function FindMenu(ByVal Name$, ByVal Text$, ByVal OwnerText$, Optional ByVal Menu As ToolStripMenuItem = Nothing) As ToolStripMenuItem
        Return Nothing
    End Function
    ''' <summary>
    ''' Searches depth-first: an item's submenus are searched before the item itself is tested, so a
    ''' matching descendant wins over a matching parent.
    ''' </summary>
    Private Function FindMenuInMenu(ByVal Name$, ByVal Text$, ByVal OwnerText$, ByVal Menu As ToolStripMenuItem) As ToolStripMenuItem
        ' The item variable has no declared type, so HasDropDownItems, Name, Text and OwnerItem
        ' are resolved late, once the ToolStripMenuItem test has passed.
        For Each item In Menu.DropDownItems
            If TypeOf item Is ToolStripMenuItem Then
                If item.HasDropDownItems Then
                    Dim SearchMenu = FindMenuInMenu(Name, Text, OwnerText, item)
                    If SearchMenu IsNot Nothing Then Return SearchMenu
                End If
                ' A match needs name, text and owner text all to be equal, and Option Compare Text
                ' makes each comparison ignore case.
                If ((item.OwnerItem IsNot Nothing AndAlso item.Name = Name) And item.Text = Text) And item.OwnerItem.Text = OwnerText Then Return item
            End If
        Next
        Return Nothing
    End Function
#End Region
#Region "Scaduls"
    Private Sub ScaduleMonitor_OnTime(ByVal Sender As Scadule) Handles ScaduleMonitor.OnTime

    End Sub

    Private Sub ScaduleNotify_BalloonTipClicked(sender As Object, e As System.EventArgs) Handles ScaduleNotify.BalloonTipClicked, ScaduleNotify.Click

    End Sub

    Private Sub SetTodayScadule()

    End Sub

#End Region
#Region "Reminder"
    ''' <summary>
    ''' Lists the check-out items due on today plus the user's look-ahead days, and announces them
    ''' on CheckOutAlarmBTN. Any error is swallowed, so a failed query leaves the button as it was.
    ''' </summary>
    Private Sub CheckOutForScadules()
        Try
            ' Skips the query when the current user lacks the check-out policy; the True argument
            ' is passed to CheckPolicy as shown.
            If CheckPolicy(UsermanagerCls.PolicyEnum.Account_CheckOut, True) = False Then Exit Sub
            Dim Rcmd As New CustomCommand("[STPList_CheckOutForScadule]")
            Try
            ' The look-ahead is a per-user setting that defaults to 0. With n = 3, @today becomes
            ' the date three days after AppVar.TodayDate.
            Dim n As Integer = SqlGetSetting("Style.CheckDaysToDate", 0, SettingType.User)
            Rcmd.Parameters("@today", MYDate.AddToDate(AppVar.TodayDate, n))
            CheckOutDT = Rcmd.Fill
            ' The button only becomes visible when rows come back; this method never hides it.
            If CheckOutDT.Rows.Count > 0 Then
                CheckOutAlarmBTN.Visibility = BarItemVisibility.Always
                ' With n = 0 the caption uses the today message with only the row count. Otherwise
                ' it uses the n-days message with the count and n, for example 4 rows and n = 3.
                If n = 0 Then
                    CheckOutAlarmBTN.Caption = String.Format(My.Resources.ChrckOutForTodayScaduleMSG, CheckOutDT.Rows.Count)
                Else
                    CheckOutAlarmBTN.Caption = String.Format(My.Resources.ChrckOutFor_n_ScaduleMSG, CheckOutDT.Rows.Count, n)
                End If
            End If
            Finally
                ' Disposes the command even when Fill or the caption formatting throws.
                Rcmd.Dispose()
            End Try
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as CheckOutForScadules, but for check-ins, with its own policy, procedure,
    ''' look-ahead setting, table field and button.
    ''' </summary>
    Private Sub CheckInForScadules()
        Try
            If CheckPolicy(UsermanagerCls.PolicyEnum.Account_CheckIn, True) = False Then Exit Sub
            Dim Rcmd As New CustomCommand("[STPList_CheckInForScadule]")
            Try
            ' This look-ahead key is separate from the check-out one, so the two lists can look
            ' different distances ahead.
            Dim n As Integer = SqlGetSetting("Style.CheckInDaysToDateBox", 0, SettingType.User)
            Rcmd.Parameters("@today", MYDate.AddToDate(AppVar.TodayDate, n))
            CheckInDT = Rcmd.Fill
            If CheckInDT.Rows.Count > 0 Then
                CheckResiveAlaramBTN.Visibility = BarItemVisibility.Always
                If n = 0 Then
                    CheckResiveAlaramBTN.Caption = String.Format(My.Resources.ChrckInForTodayScaduleMSG1, CheckInDT.Rows.Count)
                Else
                    CheckResiveAlaramBTN.Caption = String.Format(My.Resources.ChrckInFor_n_ScaduleMSG1, CheckInDT.Rows.Count, n)
                End If
            End If
            Finally
                Rcmd.Dispose()
            End Try
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same pattern again, for instalments, and fills GhestDT for GhestAlarmBTN.
    ''' </summary>
    Private Sub GhestInForScadules()
        Try
            If CheckPolicy(UsermanagerCls.PolicyEnum.Account_GhestIn, True) = False Then Exit Sub
            Dim Rcmd As New CustomCommand("[STPList_GhestInForScadule]")
            Try
            Dim n As Integer = SqlGetSetting("Style.GhestDaysToDateBox", 0, SettingType.User)
            Rcmd.Parameters("@today", MYDate.AddToDate(AppVar.TodayDate, n))
            GhestDT = Rcmd.Fill
            If GhestDT.Rows.Count > 0 Then
                GhestAlarmBTN.Visibility = BarItemVisibility.Always
                If n = 0 Then
                    GhestAlarmBTN.Caption = String.Format(My.Resources.GhestInForTodayScaduleMSG1, GhestDT.Rows.Count)
                Else
                    GhestAlarmBTN.Caption = String.Format(My.Resources.GhestInFor_n_ScaduleMSG1, GhestDT.Rows.Count, n)
                End If
            End If
            Finally
                Rcmd.Dispose()
            End Try
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs at startup: the expiry check always runs, then each reminder query runs only if its
    ''' per-user startup flag is set.
    ''' </summary>
    Private Sub TodayScadules()
        CheckExpiryDate()
        ' The setting's value is converted to Boolean, so the default "false" text means the query
        ' is skipped.
        If SqlGetSetting("Style.CheckOutToScaduleOnStartupChk", "false", SettingType.User, "CheckOutToScaduleOnStartupChk") Then CheckOutForScadules()
        If SqlGetSetting("Style.CheckInToScaduleOnStartupChk", "false", SettingType.User, "CheckInToScaduleOnStartupChk") Then CheckInForScadules()
        If SqlGetSetting("Style.GhestInToScaduleOnStartupChk", "false", SettingType.User, "GhestInToScaduleOnStartupChk") Then GhestInForScadules()
    End Sub

    ''' <summary>
    ''' Warns when the licence is close to or past expiry. Any error is swallowed so the check
    ''' cannot stop startup.
    ''' </summary>
    Private Sub CheckExpiryDate()
        Try
            ' A limited lock date can only bring the shared expiry date earlier, never later,
            ' because LockCls.MainExpireDate is overwritten only when ValidDate is smaller.
            If (AppVar.LockInfo.DateStatus = LockCls.LockDateStatus.Limited) Then
                If AppVar.LockInfo.ValidDate < LockCls.MainExpireDate Then LockCls.MainExpireDate = AppVar.LockInfo.ValidDate
            End If
            ' Whole days left from 1 to 9 give a warning with that count; for example, 5 days left
            ' shows 5. Ten or more days left shows nothing.
            If LockCls.MainExpireDate.Subtract(AppVar.TodayMiladiDate).Days < 10 And LockCls.MainExpireDate.Subtract(AppVar.TodayMiladiDate).Days > 0 Then
                MyMsgBox(String.Format(My.Resources.SoftwareIsGoingToBeExpire, LockCls.MainExpireDate.Subtract(AppVar.TodayMiladiDate).Days))
            ElseIf AppVar.TodayMiladiDate >= LockCls.MainExpireDate Then
                MyMsgBox(String.Format(My.Resources.SoftwareExpired, 0))
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region


#Region "Menus Click"

    ''' <summary>
    ''' Maximizes every open MDI child in turn through MaximizeChild.
    ''' </summary>
    Private Sub ToolStripMenuItem6_Click(sender As Object, e As EventArgs)
        For Each box As Form In Me.MdiChildren
            MaximizeChild(box)
        Next
    End Sub

    Private Sub سیستمچاپبارکدToolStripMenuItem_Click(sender As Object, e As EventArgs)
        BarcodeFrm.CustomShow()
    End Sub
#End Region


    ''' <summary>
    ''' Rebuilds the user-defined document submenu from scratch. Links are cleared first so that
    ''' calling it again does not duplicate buttons.
    ''' </summary>
    Private Sub FillUserDefinedDoc()
        UserDocSubItem.ClearLinks()
        ' Each line of the program setting describes one document template: tab-separated source
        ' document code, caption and full-copy flag.
        Dim docLines = CStr(SqlGetSetting("Program.UserDocDefine", "", SettingType.Program, "UserDocDefine")).Split(vbCrLf)
        For Each docLine In docLines
            If docLine IsNot Nothing And docLine <> "" Then
                Dim docButton As New BarButtonItem
                ' The second field, fields(1), is both the caption and the item name, so every
                ' line needs at least two tab-separated fields.
                Dim fields = docLine.Split(vbTab)
                docButton.Caption = fields(1)
                docButton.Name = fields(1)
                ' The whole line is kept in Tag, and the click handler parses it again there
                ' instead of keeping extra state.
                docButton.Tag = docLine
                AddHandler docButton.ItemClick, AddressOf UserDefinedDoc_Click
                UserDocSubItem.ItemLinks.Add(docButton)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Makes a new, unsaved document from a stored source document, using the template line kept in
    ''' the clicked button's Tag.
    ''' </summary>
    Private Sub UserDefinedDoc_Click(sender As Object, e As ItemClickEventArgs)
        ' fields(2) must be Boolean text such as "True" or "False"; CLng(fields(0)) needs a numeric
        ' code.
        Dim fields() As String = e.Item.Tag.Split(ControlChars.Tab)
        ' Loads the source document by its code, with 0 passed as the second constructor argument.
        Dim oldDoc As New DocumentCls(CLng(fields(0)), 0)
        Dim newDOc As New DocumentCls
        Dim FullCopy As Boolean = fields(2)
        ' Stops without showing anything if the source document fails the user-defined validation;
        ' the True argument is passed to the check as shown.
        If UserDefineDocManagerFrm.IsDocValidateForUserDefine(oldDoc, True) = False Then Exit Sub
        ' The comment is carried over only when the full-copy flag is False.
        If FullCopy = False Then newDOc.Comment = oldDoc.Comment
        For Each row As DocRowCls In oldDoc.DocRows
            ' Each source row is passed through NewRow with the inverse of the full-copy flag, and
            ' the rows are appended in their original order.
            newDOc.AddRow(row.NewRow(Not FullCopy))
        Next
        ' Opens the new document in the document form with all three flags set to False.
        DocumentForm.CustomShow(newDOc, False, False, False)
    End Sub

    Private Sub رسیدانبارToolStripMenuItem_Click(sender As Object, e As EventArgs)
        FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.TransferIn, Nothing)
    End Sub

    Private Sub حوالهانبارToolStripMenuItem_Click(sender As Object, e As EventArgs)
        FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.TransferOut, Nothing)
    End Sub

    ''' <summary>
    ''' Makes the MSG bar item visible and then opens the schedule detail form.
    ''' </summary>
    Private Sub MsgM_Click(sender As System.Object, e As System.EventArgs)
        MSG.Visibility = BarItemVisibility.Always
        ScaduleDetailForm.CustomShow()
    End Sub

#Region "Bar"

    Private Sub BackUpBBI_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BackUpBBI.ItemClick
        ' Passes the default connection, this form as owner, and the current user's ID and name to
        ' the backup form.
        BackupForm.CustomShow(AppVar.DefaultConnection, Me, AppVar.CurrentUser.UID, AppVar.CurrentUser.UName)
    End Sub
    ''' <summary>
    ''' Hides the main form while the lock login runs, then shows it again with the skin it had
    ''' before.
    ''' </summary>
    Private Sub LogOutBBI_ItemClick(sender As Object, e As ItemClickEventArgs) Handles LogOutBBI.ItemClick
        ' The skin and palette are captured before the login, so they can be applied again
        ' afterwards.
        Dim skinName = DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName
        Dim paletteName = DevExpress.LookAndFeel.UserLookAndFeel.Default.ActiveSvgPaletteName
        Me.Hide()
        LoginForm.LockLogin()
        Me.Show()
        ' The SVG palette is applied again only for "The Bezier"; every other skin is restored by
        ' name alone.
        If skinName = "The Bezier" Then
            DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(skinName, paletteName)
        Else
            DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(skinName)
        End If
    End Sub
    Private Sub ExitBBI_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ExitBBI.ItemClick
        Me.Close()
    End Sub

    Private Sub FForoshBBI_ItemClick(sender As Object, e As ItemClickEventArgs) Handles FForoshBBI.ItemClick
        FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.Sell2, Nothing)
    End Sub

    Private Sub FKharidBBI_ItemClick(sender As Object, e As ItemClickEventArgs) Handles FKharidBBI.ItemClick
        FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.Buy, Nothing)
    End Sub

    Private Sub FMarjoBeBBI_ItemClick(sender As Object, e As ItemClickEventArgs) Handles FMarjoBeBBI.ItemClick
        FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.FromBuy, Nothing)
    End Sub

    Private Sub FMarjoAzBBI_ItemClick(sender As Object, e As ItemClickEventArgs) Handles FMarjoAzBBI.ItemClick
        FactorForm.CustomShow(InvoiceCls.InvoiveTypeCST.FromSell, Nothing)
    End Sub

    Private Sub TransferWarehoseBBI_ItemClick(sender As Object, e As ItemClickEventArgs) Handles TransferWarehoseBBI.ItemClick
        TransferWareHoseForm.CustomShow()
    End Sub

    Private Sub AccountListBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles AccountListBTN.ItemClick
        AccountSelectFrm.CustomShow()
    End Sub


    Private Sub CashRemainBtn_ItemClick(sender As Object, e As ItemClickEventArgs) Handles CashRemainBtn.ItemClick
        Try
            CashRemainFrm.CustomShow()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub


    Private Sub PersonAddBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PersonAddBTN.ItemClick
        AddPersonForm.CustomShow(0)
    End Sub

    Private Sub PersonGroupAddBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PersonGroupAddBTN.ItemClick
        GroupsForm.PersonGroupCustomShow()
    End Sub

    Private Sub ZoneAddBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ZoneAddBTN.ItemClick
        ZoneForm.CustomShow()
    End Sub

    Private Sub ActivityAddBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ActivityAddBTN.ItemClick
        AddPersonActivity.CustomShow()
    End Sub

    Private Sub CostAddBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles CostAddBTN.ItemClick
        AddHazinehForm.CustomShow(0)
    End Sub

    Private Sub CostGroupBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles CostGroupBTN.ItemClick
        GroupsForm.CostGroupCustomShow()
    End Sub

    Private Sub BankAddBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BankAddBTN.ItemClick
        AddBankForm.CustomShow(0)
    End Sub

    Private Sub GoodsAddBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles GoodsAddBTN.ItemClick
        AddKalaForm.CustomShow(0)
    End Sub

    Private Sub GoodsGroupAddBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles GoodsGroupAddBTN.ItemClick
        GroupsForm.KalaGroupCustomShow()
    End Sub

    Private Sub WarehouseAddBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles WarehouseAddBTN.ItemClick
        WareHouseListForm.CustomShow()
    End Sub

    Private Sub CostInvoiceAddBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles CostInvoiceAddBTN.ItemClick
        InvoiceCostListForm.CustomShow()
    End Sub

    Private Sub UpAccountAddBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles UpAccountAddBTN.ItemClick
        AccountsFrm.CustomShow()
    End Sub

    Private Sub ContactAddBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ContactAddBTN.ItemClick
        TelBook.AddContact()
    End Sub

    Private Sub TaskAddBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles TaskAddBTN.ItemClick
        AddScaduleForm.CustomShow(Nothing, Nothing)
    End Sub
    Private Sub AccessSettingBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles AccessSettingBTN.ItemClick
        AccountSettingForm.CustomShow()
    End Sub

    Private Sub PassSettingBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PassSettingBTN.ItemClick
        AddUserForm.CustomShow(AppVar.CurrentUser, True)
    End Sub

    ''' <summary>
    ''' The form is shown modally and disposed after it closes, whether or not the result is OK.
    ''' </summary>
    Private Sub AppreanceSettingBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles AppreanceSettingBTN.ItemClick
        Dim F As New LayoutSettingsForm
        F.ShowDialog()
        If F.DialogResult = DialogResult.OK Then

        End If
        F.Dispose()
    End Sub

    Private Sub GridColorSettingBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles GridColorSettingBTN.ItemClick
        Try
            ' Shows the grid-look settings form modally, and reports any error through the same
            ' error box as the other handlers.
            GridLookingSettingForm.ShowDialog()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub PrintSettingBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PrintSettingBTN.ItemClick
        PrintingLayoutSettingFrm.CustomShow(0)
    End Sub

    Private Sub ProgramSettingBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ProgramSettingBTN.ItemClick
        Try
            AllProgramSettingForm.CustomShow()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub UserMenuSettingBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles UserMenuSettingBTN.ItemClick

    End Sub

    Private Sub LockInfoSettingBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles LockInfoSettingBTN.ItemClick
        ShowLockInfoForm.CustomShow(False)
    End Sub


    Private Sub ActivationCodeSettingBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ActivationCodeSettingBTN.ItemClick
        GetActivationCodeForm.CustomShow()
    End Sub

    Private Sub AndroidSettingBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles AndroidSettingBTN.ItemClick
        VisitorAppSetting.CustomShow()
    End Sub
    Private Sub TaskListBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles TaskListBTN.ItemClick
        ScaduleDetailForm.CustomShow()
    End Sub

    Private Sub TelBookBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles TelBookBTN.ItemClick
        TelBookForm.CustomShow()
    End Sub

    Private Sub BarcodePrintBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles BarcodePrintBTN.ItemClick
        BarcodeFrm.CustomShow()
    End Sub

    ''' <summary>
    ''' Reads a signed code from the input box: 0 cancels, a positive value goes in the first
    ''' argument, and a negative value is negated into the second.
    ''' </summary>
    Private Sub InvoiceViewBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles InvoiceViewBTN.ItemClick
        Try
            Dim s As Integer = MyInputBox(My.Resources.GetInvoiceCode, 0, AppVar.TodayDate, Nothing, Nothing)
            If s = 0 Then Exit Sub
            If s > 0 Then
                ViewFactorForm.CustomShow(s, 0)
            Else
                ' For example, entering -25 calls CustomShow(0, 25).
                ViewFactorForm.CustomShow(0, 0 - s)
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' Looks up invoices by their invoice number and not by their code, because one number can
    ''' match several rows.
    ''' </summary>
    Private Sub InvoiceViewNoBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles InvoiceViewNoBTN.ItemClick
        Try
            Dim s As Integer = MyInputBox(My.Resources.GetInvoiceNoMsg, 0, 0, "f0", Nothing)
            If s = 0 Then Exit Sub
            ' A Nothing result, like an input of 0, ends the method quietly.
            Dim dt = InvoiceCls.InvoiceListByInvoiceNo(s)
            If dt Is Nothing Then Exit Sub
            ' With several matches, Yes opens a view for each row in table order, and No opens
            ' only the last row.
            If dt.Rows.Count > 1 Then
                If MyMsgBox(My.Resources.MoreThanOneRecordsExistForInvoiceNoMsg, MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    For Each row As DataRow In dt.Rows
                        Dim Icode = CInt(row(0))
                        ViewFactorForm.CustomShow(Icode, 0)
                    Next
                Else
                    ' The first column of each row is taken as the invoice code passed to the view
                    ' form.
                    Dim Icode = CInt(dt.Rows(dt.Rows.Count - 1)(0))
                    ViewFactorForm.CustomShow(Icode, 0)
                End If
            ElseIf dt.Rows.Count = 1 Then
                Dim Icode = CInt(dt.Rows(dt.Rows.Count - 1)(0))
                ViewFactorForm.CustomShow(Icode, 0)
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub


    ''' <summary>
    ''' Uses the same sign rule as the invoice view: a positive code goes in the first argument, and
    ''' a negative one is negated into the second.
    ''' </summary>
    Private Sub DocViewBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles DocViewBTN.ItemClick
        Try
            Dim s As Integer = MyInputBox(My.Resources.GetDocumentCode, 0, 0, "f0", Nothing)
            If s = 0 Then Exit Sub
            If s > 0 Then
                DocShowForm.CustomShow(s, 0)
            Else
                DocShowForm.CustomShow(0, 0 - s)
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub

#End Region


End Class
