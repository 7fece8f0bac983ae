' Keeps invoice rows free of duplicate goods, stores each user's form options under a key made of
' the form name and the invoice type, and runs the closing teardown and a set of focus, editor and
' balance handlers. LoadFormSetting reads toggle states, popup widths and bounds. SaveFormSetting
' writes most of the same keys back, and FormClosing calls it only when SaveFormOnExit is set.
' Closing asks for confirmation while any row still holds a good, then saves the layout and
' disposes grids and lookups. Option Compare Text makes every string comparison in this file
' case-insensitive, including the account code check and the "%" key test.
Option Compare Text

Imports DevExpress.XtraPrinting
Imports DevExpress.XtraEditors
Imports PelvaVel
Imports PelvaVel.MySetting
Imports PelvaVel.MyMsg
Imports PelvaVel.myTools
Imports System.Math

Partial Public Class FactorForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    ''' <summary>
    ''' Compares every row with every other row, so the cost is quadratic in the number of body
    ''' rows. A row gets the duplicate error when it is filled and some other row has the same good
    ''' code and serial. Only the outer row is tested for being filled. Example: with A(5,X), B(5,X)
    ''' and C(5,Y), A and B are flagged and C is cleared. An exception is swallowed and ends the
    ''' scan, so rows not yet visited keep their old error state.
    ''' </summary>
    Private Sub CheckDuplicate()
        If Not ProgramSetting.Invoice.CheckDuplicateInFactor Then Exit Sub
        Try
            For R1 As Integer = 0 To Invoice.InvoiceBody.Rows.Count - 1
                Dim dr As DataRow = Invoice.InvoiceBody.Rows(R1)
                Dim Filled As Boolean = False
                For R2 As Integer = 0 To Invoice.InvoiceBody.Rows.Count - 1
                    If (R1 = R2) Then Continue For
                    Dim OtherRow As DataRow = Invoice.InvoiceBody.Rows(R2)

                    If (IsRowFilled(Nothing, dr) And
                       RowGoodCode(Nothing, dr) = RowGoodCode(Nothing, OtherRow) And
                       RowGoodSerial(Nothing, dr) = RowGoodSerial(Nothing, OtherRow)) Then

                        ' Column index 0 is passed, so the error attaches to the row at that
                        ' column.
                        AddError(My.Resources.DuplicateGoodInFactorError, 0, dr)
                        ' Jumps past RemoveError at the first match, so a flagged row keeps its
                        ' error and the remaining comparisons for it are skipped.
                        GoTo GoToNext
                    End If
                Next
                ' Reached only when no other row matched, so this clears an error left from an
                ' earlier check after the duplicate was edited or deleted.
                RemoveError(My.Resources.DuplicateGoodInFactorError, 0, dr)
GoToNext:
            Next
        Catch ex As Exception
        End Try

    End Sub

    Private Sub NumberBox_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles NumberBox.ButtonClick
        ' The button replaces whatever number was typed with the invoice's next generated number.
        NumberBox.EditValue = Invoice.NewInvoiceNo()
    End Sub

#Region "LoadSaveSetting"

    ''' <summary>
    ''' Every per-form key embeds RegName, so each invoice type keeps its own options. The whole
    ''' body sits in one Try, so a failure at any step silently skips every later assignment.
    ''' </summary>
    Private Sub LoadFormSetting()
        Try
            Dim RegName As String
            RegName = Me.Name & Invoice.Type.ToString
            ' The layout and appearance XML files are optional and are applied only if they exist
            ' under the AllLays folder beside the executable.
            Dim FilePath As String = System.Windows.Forms.Application.StartupPath & "\AllLays\FactorGoodInfoVGridLayout.xml"
            If System.IO.File.Exists(FilePath) Then GoodInfo.RestoreLayoutFromXml(FilePath)
            FilePath = System.Windows.Forms.Application.StartupPath & "\AllLays\FactorGoodInfoVGridAppearance.xml"
            If System.IO.File.Exists(FilePath) Then GoodInfo.Appearance.RestoreLayoutFromXml(FilePath)

            KindOfRemain = ProgramSetting.Invoice.GoodsRemainCheckOPT


            ' Stored values come back as strings such as "true", and VB converts them implicitly
            ' to the Boolean Checked property.
            ShowSaveBtnRbTS.Checked = MySetting.SqlGetSetting("Style." & RegName & "KeyPanelColapsed", "true", SettingType.User, RegName & "KeyPanelColapsed")
            GoodInfoRbTS.Checked = MySetting.SqlGetSetting("Style." & RegName & "GoodInfoAutoFill", "true", SettingType.User, RegName & "GoodInfoAutoFill")
            ' The print option defaults to on only for Sell2 invoices. Every other type starts
            ' with it off.
            PrintActivateChk.Checked = MySetting.SqlGetSetting("Interface." & RegName & "PrintActive", IIf(Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2, "True", "false"), SettingType.User, RegName & "PrintActive")
            FastPrintActiveCHK.Checked = MySetting.SqlGetSetting("Interface." & RegName & "FastPrintActive", IIf(Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2, "false", "false"), SettingType.User, RegName & "FastPrintActive")
            DocPrintRbTS.Checked = MySetting.SqlGetSetting("Interface." & RegName & "DocPrintActivate", "false", SettingType.User, RegName & "DocPrintActivate")
            BarCodePrintRbTS.Checked = MySetting.SqlGetSetting("Interface." & RegName & "BarcodePrintActivate", "false", SettingType.User, RegName & "BarcodePrintActivate")
            SMSCHK.Checked = MySetting.SqlGetSetting("Style.SendSmsPersonInvoice", "false", SettingType.User, RegName & "SendSmsPersonInvoice")

            ' These cash and customer-display controls make sense only for Sell2 sales, so they
            ' are enabled or shown just for that type.
            CustomerDisplayRbTS.Enabled = Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2
            بازکردناتوماتیکصندوقToolStripMenuItem.Visible = Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2
            CashRemainRbTS.Enabled = Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2
            ' Reinserting the last data is turned off for both transfer directions.
            InsertLastDataRbBTN.Enabled = Not (Invoice.Type = InvoiceCls.InvoiveTypeCST.TransferIn Or Invoice.Type = InvoiceCls.InvoiveTypeCST.TransferOut)
            CustomerDisplayRbTS.Checked = MySetting.SqlGetSetting("Style." & RegName & "CustomerDisplayActivate", "false", SettingType.User, RegName & "CustomerDisplayActivate")
            CashRemainRbTS.Checked = MySetting.SqlGetSetting("Style." & RegName & "AutoCalRemainSale", "false", SettingType.User, RegName & "AutoCalRemainSale")
            AutoGoodsReportRbCHK.Checked = MySetting.SqlGetSetting("Interface." & RegName & "AutoOpenReport", "false", SettingType.User, RegName & "AutoOpenReport")
            AutoEditGoodRbTS.Checked = MySetting.SqlGetSetting("Interface." & RegName & "AutoEditGood", "false", SettingType.User, RegName & "AutoEditGood")
            GoodImageChk.Checked = MySetting.SqlGetSetting("Interface." & RegName & "GoodImageChk", "false", SettingType.User, RegName & "GoodImageChk")

            GoodInfoSummary.Expanded = MySetting.SqlGetSetting("Style." & RegName & "GoodInfoPanleExpand", "false", SettingType.User, RegName & "GoodInfoPanleExpand")
            GoodInfo.RowHeaderWidth = MySetting.SqlGetSetting("Interface." & RegName & "GoodInfoRowHeaderWidth", "80", SettingType.User, RegName & "GoodInfoRowHeaderWidth")
            ' The default popup width is 40% of the form width. Any stored or default value under
            ' 200 becomes 400. Example: a 400-pixel form gives 160, which is then replaced by 400.
            AccountCmbPopupWidth = MySetting.SqlGetSetting("Interface." & RegName & "AccountCmbWidth", Width * 0.4, SettingType.User)
            If AccountCmbPopupWidth < 200 Then AccountCmbPopupWidth = 400

            GoodCmbPopupWidth = MySetting.SqlGetSetting("Interface." & RegName & "GoodCmbWidth", Width * 0.4, SettingType.User)

            If GoodCmbPopupWidth < 200 Then GoodCmbPopupWidth = 400
            ' Restores the bounds that SaveFormSetting writes under the "Bound" key for the same
            ' RegName.
            SetFormBounds(Me, RegName)


            ' A Nothing default separates a missing setting from a stored empty string. An empty
            ' string is then forced only when no tab-stop setting exists and the account field is
            ' marked inactive.
            Dim TabStopSetting As String = MySetting.SqlGetSetting("Style.InvoiceTabStop" & Invoice.Type.ToString, Nothing, SettingType.User)

            If TabStopSetting Is Nothing Then
                If Not MySetting.SqlGetSetting("Style." & RegName & "AccountActive", True, SettingType.User, RegName & "AccountActive") Then TabStopSetting = ""
            End If

            KeepheaderItems()

            ' Depends on the toggles loaded above, so these visibility lines must stay after them.
            SaveBTNLay.Visibility = IIf(ShowSaveBtnRbTS.Checked, DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)
            GoodsInfoLay.Visibility = IIf(GoodInfoRbTS.Checked, DevExpress.XtraLayout.Utils.LayoutVisibility.Always, DevExpress.XtraLayout.Utils.LayoutVisibility.Never)

            InvoicePrintRbTS.Checked = PrintActivateChk.Checked
            LoadControlsOrderInFlowPanel()
            Dim LayName As String = MySetting.SqlGetSetting("Interface." & RegName & "Spliter", "", SettingType.User, RegName & "Spliter")
            If LayName <> "" Then
            End If

            ' Holds a semicolon-separated list of user IDs, with "0" as the default. A non-numeric
            ' entry makes CInt throw, and the outer Catch then leaves UserPriceLimited unchanged.
            Dim Pids As String = MySetting.SqlGetSetting("Program.UidsWithRestrictedPrice", "0", SettingType.System)
            Dim PidList As String() = Pids.Split(";"c)
            For Each Pid As String In PidList
                If CInt(Pid) = AppVar.CurrentUser.UID Then
                    UserPriceLimited = True
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Writes the keys that LoadFormSetting reads, using the same RegName prefix. Any exception is
    ''' swallowed, so keys after the failing one are not saved.
    ''' </summary>
    Private Sub SaveFormSetting()
        Try

            Dim RegName As String
            RegName = Me.Name & Invoice.Type.ToString

            ' Bounds are saved only in the normal window state, so a maximized or minimized close
            ' keeps the last normal size.
            If WindowState = FormWindowState.Normal Then MySetting.SqlSaveSetting("Interface." & RegName & "Bound", MySetting.ConvertBoundToSrting(Bounds), SettingType.User)


            MySetting.SqlSaveSetting("Style." & RegName & "KeyPanelColapsed", ShowSaveBtnRbTS.Checked, SettingType.User)
            MySetting.SqlSaveSetting("Style." & RegName & "GoodInfoAutoFill", GoodInfoRbTS.Checked, SettingType.User)

            MySetting.SqlSaveSetting("Interface." & RegName & "PrintActive", PrintActivateChk.Checked, SettingType.User)
            MySetting.SqlSaveSetting("Interface." & RegName & "FastPrintActive", FastPrintActiveCHK.Checked, SettingType.User)
            MySetting.SqlSaveSetting("Interface." & RegName & "DocPrintActivate", DocPrintRbTS.Checked, SettingType.User)
            MySetting.SqlSaveSetting("Interface." & RegName & "BarcodePrintActivate", BarCodePrintRbTS.Checked, SettingType.User)
            ' This key has no RegName prefix, so the SMS option is shared by all invoice types.
            MySetting.SqlSaveSetting("Style.SendSmsPersonInvoice", SMSCHK.Checked, SettingType.User)
            MySetting.SqlSaveSetting("Style." & RegName & "CustomerDisplayActivate", CustomerDisplayRbTS.Checked, SettingType.User)
            MySetting.SqlSaveSetting("Style." & RegName & "AutoCalRemainSale", CashRemainRbTS.Checked, SettingType.User)
            MySetting.SqlSaveSetting("Interface." & RegName & "AutoOpenReport", AutoGoodsReportRbCHK.Checked, SettingType.User)
            MySetting.SqlSaveSetting("Interface." & RegName & "AutoEditGood", AutoEditGoodRbTS.Checked, SettingType.User)
            MySetting.SqlSaveSetting("Interface." & RegName & "GoodImageChk", GoodImageChk.Checked, SettingType.User)

            MySetting.SqlSaveSetting("Style." & RegName & "GoodInfoPanleExpand", GoodInfoSummary.Expanded, SettingType.User)
            MySetting.SqlSaveSetting("Interface." & RegName & "GoodInfoRowHeaderWidth", GoodInfo.RowHeaderWidth, SettingType.User)
            MySetting.SqlSaveSetting("Interface." & RegName & "AccountCmbWidth", AccountCmbPopupWidth, SettingType.User)
            MySetting.SqlSaveSetting("Interface." & RegName & "GoodCmbWidth", GoodCmbPopupWidth, SettingType.User)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles confirmation, settings persistence and teardown. Cancelling is possible only up to
    ''' the unsaved-rows prompt. After that the form is disposed.
    ''' </summary>
    Private Sub FactorForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' When CheckExit returns False, the handler stops here and leaves e as CheckExit set it.
        If Not CheckExit(e, False) Then Exit Sub

        If HasNotNullRow() Then
            ' The default button is No, so pressing Enter keeps the form open with its unsaved
            ' rows.
            If MyMsgBox(My.Resources.FactorNotSaveYet, MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "", Me.Text, "") = MsgBoxResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()

        ' The main layout is saved every time, whatever SaveFormOnExit says.
        FormLayout.AddFormLayoutToDataBase(MainLayout, Me.Name & Invoice.Type.ToString)

        Try
            ' Each grid's DataSource is cleared before the grid is disposed, which detaches the
            ' invoice tables from it first.
            MainGrid.DataSource = Nothing
            MainGrid.Dispose()
            OtherGrid.DataSource = Nothing
            OtherGrid.Dispose()
            MainLayout.Dispose()
            Goodslc.Dispose()
            AccountLC.Dispose()

        Catch ex As Exception

        End Try

        ' These lookups may not exist for every invoice type. Each one that does has its
        ' PreFixDetected handler detached before disposal, so CustomizerMNG no longer points at
        ' it.
        If VisitorLC IsNot Nothing Then
            RemoveHandler VisitorLC.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            VisitorLC.Dispose()
        End If


        If Visitor2LC IsNot Nothing Then
            RemoveHandler Visitor2LC.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            Visitor2LC.Dispose()
        End If

        If BranchLC IsNot Nothing Then
            RemoveHandler BranchLC.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            BranchLC.Dispose()
        End If


        If DriverLC IsNot Nothing Then
            RemoveHandler DriverLC.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            DriverLC.Dispose()
        End If

        If SettlementLC IsNot Nothing Then
            RemoveHandler SettlementLC.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            SettlementLC.Dispose()
        End If

        If DistributorLC IsNot Nothing Then
            RemoveHandler DistributorLC.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            DistributorLC.Dispose()
        End If

        If CurrencyLC IsNot Nothing Then
            RemoveHandler CurrencyLC.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            CurrencyLC.Dispose()
        End If

        Dispose()
        ' Collects right after disposal to reclaim the memory held by the form's grids and tables.
        GC.Collect()
    End Sub


    ''' <summary>
    ''' Returns True as soon as any body row has a GoodSysCode. An empty table or rows with only
    ''' DBNull codes give False.
    ''' </summary>
    Private Function HasNotNullRow() As Boolean

        For Each dr As DataRow In Invoice.InvoiceBody.Rows
            If dr("GoodSysCode") IsNot DBNull.Value Then Return True
        Next
        Return False
    End Function


#End Region

#Region "PersonCode"


    ''' <summary>
    ''' Opens the in-place editor as soon as focus moves to a new column. The second call targets
    ''' the column's own view, which can differ from MainGridView.
    ''' </summary>
    Private Sub MainGridView_FocusedColumnChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedColumnChangedEventArgs) Handles MainGridView.FocusedColumnChanged
        Try
            MainGridView.ShowEditor()
            e.FocusedColumn.View.ShowEditor()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The context menu asks for its account through a ByRef argument. Each handler here answers
    ''' with the code of the field that matches its menu.
    ''' </summary>
    Private Sub PersonContMenu_GetAccountCode(ByRef Code As Integer) Handles PersonContMenu.GetAccountCode
        Code = AccountCode
    End Sub

    Private Sub VisitorContMenu_GetAccountCode(ByRef Code As Integer) Handles VisitorContMenu.GetAccountCode
        Code = VisitorAccountCode
    End Sub
    Private Sub Visitor2ContMenu_GetAccountCode(ByRef Code As Integer) Handles Visitor2ContMenu.GetAccountCode
        Code = VisitorAccountCode2
    End Sub

    Private Sub DriversContMenu_GetAccountCode(ByRef Code As Integer) Handles DriversContMenu.GetAccountCode
        Code = DriverAccountCode
    End Sub


    Private Sub DistributorContMenu_GetAccountCode(ByRef Code As Integer) Handles DistributorContMenu.GetAccountCode
        Code = DistributorAccountCode
    End Sub
    Private Sub SettlementContMenu_GetAccountCode(ByRef Code As Integer) Handles SettlementContMenu.GetAccountCode
        Code = SettlementAccountCode
    End Sub

    Private Sub otherPriceTxtEditor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles OtherPriceTxtEditor.KeyPress
        Try
            ' Typing "%" turns the number already entered into that percentage of the goods total.
            ' Example: a total of 2,000,000 and an entry of 5 give 100,000. The access is
            ' late-bound, and a non-numeric total throws, which is swallowed.
            If e.KeyChar = "%" Then

                sender.EditValue = CDbl(KalaTotalTXT.Text) * sender.editvalue / 100
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Grid"


    Private Sub MainGrid_GotFocus(sender As Object, e As EventArgs) Handles MainGrid.GotFocus
        Try
            ' Focus jumps to the new good row only while the grid has at most one row, so existing
            ' positions in a longer list are left alone.
            If MainGridView.RowCount > 1 Then Exit Sub
            FocusRow()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FocusRow()
        MainGrid.Focus()
        ActiveNewrowGood()
    End Sub

    ''' <summary>
    ''' With MustVisible set, a missing column throws a NullReferenceException, which is caught and
    ''' returns False. Without it, the result only tells whether the column exists.
    ''' </summary>
    Private Function IsColAvailable(ColName As String, Optional MustVisible As Boolean = False) As Boolean
        Try
            If MustVisible Then Return MainGridView.Columns(ColName).Visible

            Return MainGridView.Columns(ColName) IsNot Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function


    Private Sub UltraGroupBox1_GotFocus(sender As Object, e As EventArgs)
        ' Forwards focus to the next control, so the group box never keeps focus itself.
        VisualTools.NextFocus(Me, sender)
    End Sub

#End Region

#Region "CONTROL"

    Private Sub AccountsCMB_LostFocus(sender As Object, e As EventArgs) Handles AccountsCmb.LostFocus
        Try
            ' A code is set but the combo shows a different value, which means the typed text did
            ' not resolve to that account. The account, combo value and name are then all reset to
            ' 0 or empty.
            If AccountCode.ToString <> Convert.ToString(AccountsCmb.EditValue) And AccountCode > 0 Then
                AccountsCmb.EditValue = 0
                AccountCode = 0
                NameBox.Text = ""
            End If

            If (AccountCode > 0) Then
                ' Loads the selected account to show its remaining balance as a currency tooltip
                ' each time the combo loses focus.
                Dim Ac As New AccountCls(AccountsCmb.EditValue, 0, False)
                AccountsCmb.ToolTip = Ac.Remain.ToString("c")
                AccountsCmb.ToolTipController.ShowHint(AccountsCmb.ToolTip, AccountsCmb.ToolTipTitle, AccountsCmb, DevExpress.Utils.ToolTipLocation.TopRight)
            End If
        Catch ex As Exception
        End Try

    End Sub


    Private Sub DefaultWareHouseCMB_KeyUp(sender As Object, e As KeyEventArgs) Handles DefaultWareHouseCMB.KeyUp
        ' The Boolean is True (-1), and VB's And with the Keys value gives the modifier bits. So
        ' the warehouse is cleared only when Delete is pressed together with a modifier such as
        ' Ctrl.
        If e.KeyCode = Keys.Delete And e.Modifiers Then
            DefaultWareHouseCMB.EditValue = DBNull.Value
        End If
    End Sub

    Private Sub goodcmbeditor_keyup(sender As Object, e As KeyEventArgs) Handles GoodCmbEditor.KeyUp
        ' Insert restores the last selected good (when there is one) and reopens the popup.
        If e.KeyValue = Keys.Insert Then
            Dim goodcmb As GridLookUpEdit = DirectCast(sender, GridLookUpEdit)
            If EV <> 0 Then goodcmb.EditValue = EV
            goodcmb.ShowPopup()
        End If
    End Sub

    Private Sub GoodCmbEditor_EditValueChanged(sender As Object, e As EventArgs) Handles GoodCmbEditor.EditValueChanged
        Try
            Dim cmb As GridLookUpEdit = CType(sender, GridLookUpEdit)
            OldGoodTitle = cmb.Text
            ' EV keeps the last chosen good for the Insert key handler. A null or non-numeric
            ' EditValue fails to convert and resets EV to 0, which means there is no previous
            ' good.
            EV = cmb.EditValue
        Catch ex As Exception
            EV = 0
        End Try
    End Sub

#End Region

    Private Sub GridLayoutManagerCTRL1_PropertyChanged() Handles GridLayoutManagerCTRL1.PropertyChanged
        ' A change in either layout manager rebuilds the grid settings through GridSetting.
        GridSetting()
    End Sub

    Private Sub GridLayoutManagerCTRLOther_PropertyChanged() Handles GridLayoutManagerCTRLOther.PropertyChanged
        GridSetting()
    End Sub

#Region "good Info"

    Private Sub GoodInfo_Click(sender As Object, e As EventArgs) Handles GoodInfo.Click
        ' Fills the good info panel only on a Ctrl-click, so a plain click does not reload it.
        If My.Computer.Keyboard.CtrlKeyDown Then FillGoodInfo()
    End Sub


    Private Sub HeaderPanelExpandBtn_Click(sender As Object, e As EventArgs)

        ' Aligns the expanded panel with the flow panel, then grows it so the last child panel is
        ' fully visible. Example: the last child's bottom is 300, the client height is 250 and the
        ' border takes 4, so the height becomes 304.
        ExpandedHeaderPanel.Bounds = AddvanceFlowPanel.Bounds
        If ExpandedHeaderPanel.Controls.Count > 0 Then
            Dim lastCTRL As Panel = ExpandedHeaderPanel.Controls(ExpandedHeaderPanel.Controls.Count - 1)
            If (lastCTRL.Bottom) > ExpandedHeaderPanel.ClientSize.Height Then
                ExpandedHeaderPanel.Height = lastCTRL.Bottom + (ExpandedHeaderPanel.Height - ExpandedHeaderPanel.ClientSize.Height)
            End If
        End If
        ExpandedHeaderPanel.Visible = True

        FocusExpandPanel()

    End Sub

    Sub FocusExpandPanel()
        ' Focuses the first control of the first child panel whose header field allows tab stops.
        ' The lookup into AllHeaderField is late-bound by panel name.
        For Each p As Panel In ExpandedHeaderPanel.Controls
            If AllHeaderField(p.Name).tabstop Then
                AllHeaderField(p.Name).firstcontrol.focus()
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs when any of the three texts changes. The projected balance is the account remain plus
    ''' the invoice total, with the total subtracted for Buy and FromSell. Example: a remain of 1000
    ''' and a total of 300 give 1300 on a sale and 700 on a purchase. Text that does not parse
    ''' blanks the result.
    ''' </summary>
    Private Sub AccountRemainTXT_EditValueChanged(sender As Object, e As EventArgs) Handles AccountRemainTXT.TextChanged, AccountCheckRemainTxt.TextChanged, FactorTotalTXT.TextChanged
        Try
            Dim BalanceSign As Integer = 1
            If Invoice.Type = InvoiceCls.InvoiveTypeCST.Buy Or Invoice.Type = InvoiceCls.InvoiveTypeCST.FromSell Then BalanceSign = -1
            RemainWithThisFactorTXT.Text = Format(CDec(AccountRemainTXT.Text) + CDec(FactorTotalTXT.Text) * BalanceSign, "c")
        Catch ex As Exception
            RemainWithThisFactorTXT.Text = ""
        End Try

    End Sub

#End Region


End Class
