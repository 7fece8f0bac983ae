' Loads lookup data into the settings form's controls and writes the control states back to
' ProgramSetting and to company-level settings. The Fill routines bind users, banks, cash
' accounts, check-in print layouts and the old database-name grid. The matching Save routines read
' those controls back. SaveBoxes is the main pass: it copies the checkboxes, option groups and
' editors into ProgramSetting sections, and along the way it calls SaveUidsWithLimitedPrice and
' SaveCheckInLayouts. List-type settings are stored as semicolon-separated strings. The
' old-database grid is saved through AU, whose Beforeupdate event is answered with the grid's
' table, so SetDBNameList must run before SaveOldDBName.
Imports PelvaVel
Imports PelvaVel.LocalSets

Partial Public Class AllProgramSettingForm
  Inherits DevExpress.XtraEditors.XtraForm

  Private Sub ProjectCmb_KeyUp(sender As Object, e As KeyEventArgs) Handles ProjectCMB.KeyUp
    ' The comparison binds tighter than And, so the test is the Delete key together with Modifiers
    ' converted to Boolean. The reset happens only when Delete is pressed while a modifier key is
    ' held.
    If e.KeyCode = Keys.Delete And e.Modifiers Then
      ' Zero clears the default project; SaveBoxes later copies this field into
      ' Doc.ProjectDefaultID.
      ProjectDefaultCode = 0
    End If
  End Sub
  Public Sub FillUserCmb()
    ' The user table is fetched once and reused for all four combos. Only the display names are
    ' added, so the combos hold text, not user IDs.
    Dim Users() As UsermanagerCls.Users = UsermanagerCls.UsersTable(0, False, True)
    ScdSaleReceiverCmb.properties.Items.Clear()
    For Each User In Users
      ScdSaleReceiverCmb.Properties.Items.Add(User.UName)
    Next

    ScdFollowSaleReceiverCmb.properties.Items.Clear()
    For Each User In Users
      ScdFollowSaleReceiverCmb.Properties.Items.Add(User.UName)
    Next

    ScdMarjobeReceiverCmb.properties.Items.Clear()
    For Each User In Users
      ScdMarjobeReceiverCmb.Properties.Items.Add(User.UName)
    Next

    ScdFollowMarjobeReceiverCmb.properties.Items.Clear()
    For Each User In Users
      ScdFollowMarjobeReceiverCmb.Properties.Items.Add(User.UName)
    Next
  End Sub
  Private Sub SetDBNameList()
    ' The stored procedure supplies the rows, and FilledDT runs it and becomes the grid's data
    ' source. AutoUpdate and ContinueWithError are set after the fill, so they apply to the later
    ' Save.
    AU.SelectCMd = AU.MakeCommand("[STPListOldDBName]")
    OldDBGrid.DataSource = AU.FilledDT()
    AU.AutoUpdate = True
    AU.ContinueWithError = True
  End Sub

  Private Sub DBGridView_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DBGridView.KeyUp
    If e.KeyCode = Keys.Delete Then
      Try
        ' sender is late-bound, and any error from the delete is swallowed.
        sender.DeleteRow(sender.FocusedRowHandle)
      Catch ex As Exception

      End Try
    End If

  End Sub
  ''' <summary>
  ''' AU hands over its table by reference. Replacing it with the grid's data source makes AU.Save
  ''' write the rows as edited or deleted in the grid, not its own copy.
  ''' </summary>
  Private Sub AU_Beforeupdate(ByRef DT As System.Data.DataTable) Handles AU.Beforeupdate
    DT = OldDBGrid.DataSource
  End Sub
  Private Sub SaveOldDBName()
    Try
      ' CloseEditor posts the value still in the active cell editor, and UpdateCurrentRow commits
      ' the focused row. Without these two calls, the last typed edit would be missing from the
      ' table that Save writes.
      DBGridView.CloseEditor()
      DBGridView.UpdateCurrentRow()
      AU.Save()
    Catch ex As Exception
      ' Failures are reported in a message box with the error-mail text for this method instead of
      ' being rethrown.
      PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
    End Try
  End Sub
  Private Sub FillUidsWithLimitedPrice()
    UsersList.DisplayMember = "UName"
    UsersList.ValueMember = "UID"
    UsersList.DataSource = UsermanagerCls.UsersTable(0, False, True)
    ' The stored value has the form written by SaveUidsWithLimitedPrice, for example "0;3;8". If
    ' the value is Nothing, it is treated as an empty string before splitting.
    Dim str$ = CStr(MySetting.SqlGetSetting("Program.UidsWithRestrictedPrice", "0", MySetting.SettingType.CompanySetting, Nothing))
    Dim ids() As String = If(str, "").Split(";"c)
    For i% = 0 To UsersList.ItemCount - 1
      ' Matching is by string, so the list value is converted with ToString before the lookup.
      ' With "0;3;8", the users whose UID is 3 or 8 are checked.
      If Array.IndexOf(ids, UsersList.GetItemValue(i%).ToString) >= 0 Then
        UsersList.SetItemCheckState(i%, CheckState.Checked)
      End If
    Next
  End Sub
  Private Sub SaveCheckInLayouts()
    Dim S$ = String.Empty
    ' Keys and values are interleaved as pairs. For example, {1→4, 2→7} becomes "1;4;2;7;", and
    ' the trailing separator is then removed to give "1;4;2;7". An empty collection saves an empty
    ' string.
    For Each key In CheckInLays.Keys
      S &= key.ToString & ";" & CStr(CheckInLays.Item(key)) & ";"
    Next
    If S.EndsWith(";") Then S = S.Remove(S.Length - 1, 1)
    MySetting.SqlSaveSetting("Program.CheckInLayouts", S, MySetting.SettingType.CompanySetting)
  End Sub

  Private Sub FillBanksList()
    BanksList.DataSource = BankAccount.BankNameList()
    BanksList.DisplayMember = "title"
    BanksList.ValueMember = "AccountSysCode"
  End Sub
  Private Sub FillCheckInLayoutsList()
    Dim gi As New GridInfosManager("CheckInForPrint", Nothing)
    Dim defaultGi = gi.DefaultGridInfo()
    ' The layouts come from a ReportPrint built on the default grid info of "CheckInForPrint" in
    ' grid auto mode. The list shows LayoutName and returns the layout ID as its value.
    CheckInLayoutList.DataSource = (New ReportPrint(defaultGi, Nothing, Nothing, GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode)).PrintLayoutsList(False, False)
    CheckInLayoutList.DisplayMember = "LayoutName"
    CheckInLayoutList.ValueMember = "ID"
  End Sub
  Private Sub SaveUidsWithLimitedPrice()
    ' The string always starts with "0", and each checked user's UID is appended after a
    ' semicolon. For example, checking UIDs 3 and 8 saves "0;3;8", which FillUidsWithLimitedPrice
    ' splits back apart.
    Dim str$ = "0"
    For i% = 0 To UsersList.ItemCount - 1
      If UsersList.GetItemCheckState(i%) = CheckState.Checked Then
        str += ";" & UsersList.GetItemValue(i%).ToString
      End If
    Next
    MySetting.SqlSaveSetting("Program.UidsWithRestrictedPrice", str, MySetting.SettingType.CompanySetting)
  End Sub

  Private Sub FillUsers()
    CashAccountsCmb.DataSource = AccountCls.AccountsList(AccountCls.CSTAcountCode0.Cash, 0)

    Dim usersLst = New ArrayList
    ' Each user gets one grid row. Its cash account is read from the per-user key
    ' "Program.UserCashAcc" followed by the UID, with the default converted by CInt.
    For Each user In UsermanagerCls.UsersTable(0, False, False)
      usersLst.Add(New UserGridObject(user, CInt(MySetting.SqlGetSetting("Program.UserCashAcc" & user.uID.tostring, Nothing, MySetting.SettingType.CompanySetting, "UserCashAcc" & user.uID.tostring))))
    Next
    UserCashAccGridControl.DataSource = usersLst

    For Each user In UsermanagerCls.UsersTable(0, False, True)
      ' The same ComboItem instance is added to both UsersFromCmb and ListBoxControl1, so both
      ' controls share each user object.
      Dim Item = New MyObjects.ComboItem(user, user.UName)
      UsersFromCmb.Properties.Items.Add(Item)
      ListBoxControl1.Items.Add(Item)
    Next
  End Sub
  Private Sub SaveUserCash()
    ' This relies on FillUsers having bound an ArrayList to the grid. If the DataSource is
    ' Nothing, the For Each below throws.
    Dim usersLst = CType(UserCashAccGridControl.DataSource, ArrayList)
    For Each Ugo As UserGridObject In usersLst
      ' Each row writes back to the same per-user key that FillUsers read, using that row's
      ' CashAcc value.
      MySetting.SqlSaveSetting("Program.UserCashAcc" & Ugo.User.uID.tostring, Ugo.CashAcc, MySetting.SettingType.CompanySetting)
    Next
  End Sub
  Private Sub SaveBoxes()

    ProgramSetting.Doc.ProjectDefaultID = ProjectDefaultCode
    ProgramSetting.Doc.GozarAzSaghfEtebari = GozarAzSaghfChk.Checked
    ProgramSetting.Doc.GozarAzPersonCredit = GozarAzPersonCreditChk.Checked
    ProgramSetting.Doc.PersonDetailNewForm = PersonDetailNewWindowCHK.Checked
    ProgramSetting.Doc.ComplexDocPrefered = ComplexDocPreferedChk.Checked
    ' The nested IIf picks the first checked option in order. If none is checked, it falls back to
    ' ManehHesabOnly. IIf evaluates every branch, which is harmless here because all branches are
    ' enum constants.
    ProgramSetting.Doc.AshkhasCreditCheckOPT =
      CInt(IIf(AshCreditMandehOPT.Checked, ProgramSetting.AshkhasCreditOPT.ManehHesabOnly,
      IIf(AshCreditMandehCheckiOPT.Checked, ProgramSetting.AshkhasCreditOPT.MandehAndMandehChecki,
      IIf(AshCreditMandehCheckiAndGhestiOPT.Checked, ProgramSetting.AshkhasCreditOPT.MandehAndMandehCheckiAndMandehGhest,
      ProgramSetting.AshkhasCreditOPT.ManehHesabOnly))))

    ProgramSetting.Appearance.DocRowAmmountInColor = DocRowAmmountInColor.EditValue
    ProgramSetting.Appearance.GoodWithRemainColor = GoodWithRemainRow.EditValue
    ProgramSetting.Appearance.EditableGridForColor = EditableGridForColor.EditValue
    ProgramSetting.Appearance.EditableGridBackColor = EditableGridBackColor.EditValue

    ProgramSetting.Appearance.AmaniInvoiceColor = AmaniInvoiceColorBox.EditValue
    ProgramSetting.Appearance.TempInvoiceColor = TempInvoiceColorBox.EditValue
    ProgramSetting.Appearance.NotInventoryInvoiceColor = NotInventoryInvoiceColorBox.EditValue
    ProgramSetting.Appearance.NotDistrbutionInvoiceColor = DistributionInvoiceColorBox.EditValue

    ProgramSetting.Invoice.Sell.CheckMojoodiAndPriceInFactor = BishAzMojoodiAlarmChk.Checked
    ProgramSetting.Invoice.Buy.CheckMaxMojoodiInInvoiceBuy = MaxMojoodiAlarmchk.Checked
    ProgramSetting.Invoice.Sell.ErrorForStockAvailability = ErrorForStockAvailabilityChk.Checked
    ProgramSetting.Invoice.CheckDuplicateInFactor = DuplicateKalaAlarmChk.Checked
    ProgramSetting.Invoice.UseComboForGoodsPartNo = UseComboForGoodsPartNoChk.Checked
    ProgramSetting.Invoice.UsePos = PosChk.Checked
    ProgramSetting.Invoice.BarcodeNextRow = BarcodeNextRowChk.Checked
    ProgramSetting.Invoice.SndUnitDefault = SndUnitDefaultChk.Checked
    ProgramSetting.Invoice.InventoryCheck = InventoryCheckCHK.Checked
    ProgramSetting.Invoice.ShowAddCustomerBtn = ShowAddCustomerbtnCHK.Checked
    ProgramSetting.Invoice.PromotionGoodsAutoInsert = PromotionGoodsInsertCHK.Checked
    ProgramSetting.Invoice.SavePersonAccount = SaveAccountCHK.Checked
    ProgramSetting.Invoice.ShowInvoiceBenefit = ShowInvoiceBenefitCHK.Checked
    ProgramSetting.Invoice.AutoSelectVisitor1 = AutoSelectVisitor1CHK.Checked
    ProgramSetting.Invoice.AutoSelectVisitor2 = AutoSelectVisitor2CHK.Checked
    ProgramSetting.Invoice.StayVisitor1AfterSave = StayVisitor1AfterSaveChk.Checked
    ProgramSetting.Invoice.StayVisitor2AfterSave = StayVisitor2AfterSaveChk.Checked
    ProgramSetting.Invoice.NotSelectVisitor1Error = NotSelectVisitor1ErrorChk.Checked
    ProgramSetting.Invoice.NotSelectVisitor2Error = NotSelectVisitor2ErrorChk.Checked
    ' CStr of an empty editor gives Nothing for the bank title, not an empty string.
    ProgramSetting.Invoice.FirstBankTitle = CStr(Bank1TitleBox.EditValue)
    ProgramSetting.Invoice.SecondBankTitle = CStr(Bank2TitleBox.EditValue)
    ProgramSetting.Invoice.ShowBank1ButtonCHK = Bank1InvoieCHK.Checked
    ProgramSetting.Invoice.ShowBank2ButtonCHK = Bank2InvoieCHK.Checked
    ProgramSetting.Invoice.FirstBankAccountCode = FirstBankAccountCode
    ProgramSetting.Invoice.SecondBankAccountCode = SecondBankAccountCode
    ProgramSetting.Invoice.FirstBankGetFollowNoChk = Bank1InvoiceGetFollowNoChk.Checked
    ProgramSetting.Invoice.SecondBankGetFollowNoChk = Bank2InvoiceGetFollowNoChk.Checked
    ProgramSetting.Invoice.WareHouseDefaultCode = WareHouseDefaultCode
    ' The selected position in the price-group combo is stored as the code, not the item text.
    ProgramSetting.Invoice.GroupPriceDefaultCode = GheimatCMB.SelectedIndex
    ' CInt throws if the editor holds text that cannot be converted to a number.
    ProgramSetting.Invoice.DefaultQuantity = CInt(DefaultQuantityBox.EditValue)
    ProgramSetting.Invoice.CustomerComNo = CInt(CustomerComNoBox.EditValue)
    ProgramSetting.Invoice.AutoPutFactorInNaghdiInvoice = AutoPutFactorInNaghdiInvoiceChk.Checked
    ProgramSetting.Invoice.AutoPutFactorInBankInvoice = AutoPutFactorInBankInvoiceChk.Checked
    ProgramSetting.Invoice.SendSmsPersonInvoice = SendSmsPersonInvoicechk.Checked
    ProgramSetting.Invoice.CreatetScdPayDateSaleInvoice = ScdPayDateSaleInvCHK.Checked
    ProgramSetting.Invoice.CreatetScdPayDateMarjoBeInvoice = ScdPayDateMarjoBeInvCHK.Checked
    ProgramSetting.Invoice.Sell.UserInvoiceNoForDoc = SellAutoDocInvoiceNoChk.Checked
    ProgramSetting.Invoice.FromSell.UserInvoiceNoForDoc = FromSellAutoDocInvoiceNoChk.Checked
    ProgramSetting.Invoice.FromBuy.UserInvoiceNoForDoc = FromBuyAutoDocInvoiceNoChk.Checked
    ProgramSetting.Invoice.Buy.UserInvoiceNoForDoc = BuyAutoDocInvoiceNoChk.Checked
    ProgramSetting.Invoice.Transfer.UserInvoiceNoForDoc = TransferAutoDocInvoiceNoChk.Checked
    ' Barcode settings are written only when the lock reports the Tarazoo feature. Otherwise, the
    ' values already in ProgramSetting are left unchanged.
    If AppVar.LockInfo.CheckFeature(LockCls.Feature.Tarazoo) Then
      ProgramSetting.Invoice.BarcodeMode = GetBarcodeMode()
      ProgramSetting.Invoice.TarazooBarcodeCodeType =
        CType(CInt(IIf(TarazooUseSystemCodeOPT.Checked, CInt(ProgramSetting.Invoice.TarazooCodeType.CodeSystem),
                   CInt(ProgramSetting.Invoice.TarazooCodeType.Barcode))), ProgramSetting.Invoice.TarazooCodeType)
    End If

    ProgramSetting.Invoice.SaresidEndDay = CInt(FactorSaresidDayBox.EditValue)
    ProgramSetting.Invoice.FollowEndDay = CInt(FactorFollowDayBox.EditValue)

    ' This list is persisted straight to company settings here, not through a ProgramSetting
    ' property.
    SaveUidsWithLimitedPrice()
    ProgramSetting.Invoice.GoodsRemainCheckOPT =
      CInt(IIf(TotalRemainOPT.Checked, ProgramSetting.Invoice.GoodsRemainOPT.TotalRemain,
               ProgramSetting.Invoice.GoodsRemainOPT.DetailRemain))

    ProgramSetting.Invoice.SelectPersonCheckOPt =
      CInt(IIf(PersonAccountCodeOPT.Checked, ProgramSetting.Invoice.SelectPersonOPT.AccountCode,
               IIf(PersonNameOPT.Checked, ProgramSetting.Invoice.SelectPersonOPT.PersonName,
               ProgramSetting.Invoice.SelectPersonOPT.Code)))

    ProgramSetting.Invoice.SelectPosCheckOPt =
      CInt(IIf(SamanKishOPT.Checked, ProgramSetting.Invoice.SelectPosOPT.SamanKish,
               IIf(BehPardakhtOPT.Checked, ProgramSetting.Invoice.SelectPosOPT.BehPardakht,
               ProgramSetting.Invoice.SelectPosOPT.AsanPardakht)))


    ' The result is cast back to PopupFilterMode. If neither of the first two options is checked,
    ' StartsWith is used.
    ProgramSetting.Invoice.GoodsSearchMode =
      CType(CInt(IIf(GoodSearchDefaultOpt.Checked, DevExpress.XtraEditors.PopupFilterMode.Default,
               IIf(GoodSearchContainsOpt.Checked, DevExpress.XtraEditors.PopupFilterMode.Contains,
               DevExpress.XtraEditors.PopupFilterMode.StartsWith))), DevExpress.XtraEditors.PopupFilterMode)


    ProgramSetting.Invoice.PosIP = CStr(IPBox.EditValue)
    ProgramSetting.Invoice.PosPort = CStr(PortBox.EditValue)
    ' CDbl converts the ratio editor's value and throws if it cannot be converted.
    ProgramSetting.Invoice.PosRatio = CDbl(RatioPosBox.EditValue)
    ProgramSetting.Invoice.PosBankCode = POSBankAccountCode

    ' The check-in layout mapping is saved directly, in the same way as the restricted-price user
    ' list.
    SaveCheckInLayouts()
    ProgramSetting.Cash.EachUserOneCashAcc = UserCashChk.Checked
    ProgramSetting.Comunication.ModemSerialPortNo = CInt(ModemSerialPortNo.EditValue)
    ProgramSetting.GoodsPrices.SalePrice1str = SalePrice1strBox.Text.Trim
    ProgramSetting.GoodsPrices.SalePrice2str = SalePrice2strBox.Text.Trim
    ProgramSetting.GoodsPrices.SalePrice3str = SalePrice3strBox.Text.Trim
    ProgramSetting.GoodsPrices.SalePrice4str = SalePrice4strBox.Text.Trim
    ProgramSetting.GoodsPrices.SalePrice5str = SalePrice5strBox.Text.Trim

    ProgramSetting.Program.OpenMainDashboardOnEnter = MainDashboardOpenCHK.Checked
    ProgramSetting.Program.BackupOnExit = BackUpOnExitChk.Checked
    ProgramSetting.Program.SaveFormOnExit = SaveFormOnExitChk.Checked
    ' This writes the date mode onto MYDate itself, not into ProgramSetting.
    MYDate.MiladiDate = MiladiOPT.Checked
    ProgramSetting.DataBase.QueryTimeOut = CInt(QueryTimeOutTxt.EditValue)
    'Backup

    ProgramSetting.DataBase.FirstBackUpPath = btnFirstBackUpPath.Text
    ProgramSetting.DataBase.SecondBackUpPath = btnSecondBackUpPath.Text
    ProgramSetting.DataBase.FirstBackUpTime = teFirstBackUp.Text
    ProgramSetting.DataBase.SecondBackUpTime = teSecondBackUp.Text

    ProgramSetting.DataBase.FirstBackUpDelCHK = chkFirstBackUpDelete.Checked
    ProgramSetting.DataBase.SecondBackUpDelCHK = chkSecondBackUpDelete.Checked
    ProgramSetting.DataBase.FirstBackUpDelDay = CInt(txtFirstBackDelDay.EditValue)
    ProgramSetting.DataBase.SecondBackUpDelDay = CInt(txtSecondBackDelDay.EditValue)
    'PluginParts
    For Each plugin In PrinterPlugInsCollection
      ' Each printer plugin saves its own settings and receives the admin flag. The second plugin
      ' collection is saved the same way.
      plugin.save(AppVar.IsAdmin)
    Next
    For Each plugin In PlugInsCollection_01
      plugin.save(AppVar.IsAdmin)
    Next
    ' If CustomerClubOPT is not checked, the send type is InternetPanel.
    ProgramSetting.SMS.SmsSendTypeOPT = CInt(IIf(CustomerClubOPT.Checked, ProgramSetting.SmsSendType.CustomerClub, ProgramSetting.SmsSendType.InternetPanel))
    ProgramSetting.SMS.SecurityCode = SecurityCodeSMStxt.Text
    ProgramSetting.SMS.ApiKey = APICodeSMStxt.Text
    ProgramSetting.SMS.Number = SenderNotxt.Text
    ProgramSetting.SMS.CheckAuto = SendAutomaticCheckInCHK.Checked
    ProgramSetting.SMS.GhestAuto = SendAutomaticGhestCHK.Checked
    ' CDate requires the time editors to hold a value that converts to a date.
    ProgramSetting.SMS.CheckTime = CDate(TimeAutomaticCheckIn.EditValue)
    ProgramSetting.SMS.GhestTime = CDate(TimeAutomaticGhestIn.EditValue)
    ' The options are tested in order LastFee, then Avg. If neither is checked, Fifo is used.
    ProgramSetting.Transfer.GoodTransferPriceOPT =
      CInt(IIf(LastFeeOPT.Checked, ProgramSetting.GoodTransferPrice.LastFee,
               IIf(AvgOPT.Checked, ProgramSetting.GoodTransferPrice.Avg,
                        ProgramSetting.GoodTransferPrice.Fifo)))

  End Sub

  Private Function GetBarcodeMode() As ProgramSetting.Invoice.BacodeDetection
    ' If none of the three options is checked, bm keeps the default value of its enum type.
    Dim bm As ProgramSetting.Invoice.BacodeDetection
    If BarcodeAutoOpt.Checked Then
      bm = ProgramSetting.Invoice.BacodeDetection.Auto
    ElseIf BarcodeKalaOpt.Checked Then
      bm = ProgramSetting.Invoice.BacodeDetection.Kala
    ElseIf BarcodeTarazoOpt.Checked Then
      bm = ProgramSetting.Invoice.BacodeDetection.Tarazoo
    End If
    Return bm
  End Function
  Private Sub SetBarcodeMode(ByVal v As ProgramSetting.Invoice.BacodeDetection)
    ' This is the inverse of GetBarcodeMode. A value that matches no case leaves the three options
    ' as they were.
    Select Case v
      Case ProgramSetting.Invoice.BacodeDetection.Auto
        BarcodeAutoOpt.Checked = True
      Case ProgramSetting.Invoice.BacodeDetection.Kala
        BarcodeKalaOpt.Checked = True
      Case ProgramSetting.Invoice.BacodeDetection.Tarazoo
        BarcodeTarazoOpt.Checked = True
    End Select

  End Sub

#If False Then ' repeat of AllProgramSettingForm.LookupsAndTools.vb's UserGridObject, whose properties the grid binds
  Private Structure UserGridObject
    Sub New(tuser As UsermanagerCls.Users, tcashAcc As Integer)
      user = tuser
      CashAcc = tcashAcc
    End Sub
    Public ReadOnly Property UserName As String
      Get
        Return User.UName
      End Get
    End Property
    Public ReadOnly Property UserID As Integer
      Get
        Return User.UID
      End Get
    End Property
    Public User As UsermanagerCls.Users
    Public CashAcc As Integer
  End Structure
#End If
End Class
