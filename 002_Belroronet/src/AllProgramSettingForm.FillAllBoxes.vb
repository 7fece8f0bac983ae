' Loads every stored setting into the settings form's editors, option buttons and a few form
' fields. Values come either from the typed ProgramSetting groups or from keyed reads through
' MySetting.SqlGetSetting, which are given fallback defaults. Each data-source routine runs before
' the combos that show codes from it are given their values. The check-in layouts are loaded
' before the bank selection handler is called by hand. License features and the current user's
' group decide which panels can be edited, and each plug-in may add its own tab page to the main
' tab control.
Imports PelvaVel.MySetting
Imports System.ServiceModel
Imports Belroro.net.LocalSets
Imports PelvaVel.LocalSets
Imports DevExpress.XtraEditors.Repository
Imports QuaneRel
Imports System.Windows.Forms
Imports Belroro.net.ProgramHistory
Imports PelvaVel
Imports System.Web.Services.Protocols
Imports System.Threading

Partial Public Class AllProgramSettingForm
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' Only reads settings and assigns them to controls or form members; nothing in this method
    ''' writes a setting back, so the stored values stay as they are until something else saves the
    ''' form.
    ''' </summary>
    Private Sub FillAllBoxes()
        ' The customer credit option panel is editable only when the current user passes the
        ' Account_Person_Credit policy check; its check boxes and options are still filled below
        ' either way.
        AshkhasCreditOptPNL.Enabled = PublicTools.CheckPolicy(UserManagerCls.PolicyEnum.Account_Person_Credit, True)
        GozarAzSaghfChk.Checked = ProgramSetting.Doc.GozarAzSaghfEtebari
        GozarAzPersonCreditChk.Checked = ProgramSetting.Doc.GozarAzPersonCredit
        PersonDetailNewWindowCHK.Checked = ProgramSetting.Doc.PersonDetailNewForm
        ComplexDocPreferedChk.Checked = ProgramSetting.Doc.ComplexDocPrefered
        ' There is no Case Else, so a stored value outside these three leaves every credit option
        ' as the designer set it, and none is checked by this code.
        Select Case ProgramSetting.Doc.AshkhasCreditCheckOPT
            Case ProgramSetting.AshkhasCreditOPT.ManehHesabOnly
                AshCreditMandehOPT.Checked = True
            Case ProgramSetting.AshkhasCreditOPT.MandehAndMandehChecki
                AshCreditMandehCheckiOPT.Checked = True
            Case ProgramSetting.AshkhasCreditOPT.MandehAndMandehCheckiAndMandehGhest
                AshCreditMandehCheckiAndGhestiOPT.Checked = True
        End Select
        ' Colors are handed to the editors through EditValue as stored, so each editor must accept
        ' the same color type the Appearance group returns.
        DocRowAmmountInColor.EditValue = ProgramSetting.Appearance.DocRowAmmountInColor
        GoodWithRemainRow.EditValue = ProgramSetting.Appearance.GoodWithRemainColor
        EditableGridForColor.EditValue = ProgramSetting.Appearance.EditableGridForColor
        EditableGridBackColor.EditValue = ProgramSetting.Appearance.EditableGridBackColor
        AmaniInvoiceColorBox.EditValue = ProgramSetting.Appearance.AmaniInvoiceColor
        TempInvoiceColorBox.EditValue = ProgramSetting.Appearance.TempInvoiceColor
        NotInventoryInvoiceColorBox.EditValue = ProgramSetting.Appearance.NotInventoryInvoiceColor
        DistributionInvoiceColorBox.EditValue = ProgramSetting.Appearance.NotDistrbutionInvoiceColor
        ' The CRM cost factor list is set up before CostFactorCMB is given its stored code just
        ' below, so the combo has items to match that code against.
        SetCrmCostFactorSources()

        ' The second argument is the fallback used when the key has no stored value: with no saved
        ' Program.RatioCRM, for example, RatioCRMBox shows "1".
        CRMAutorizeCodeBox.EditValue = MySetting.SqlGetSetting("Program.CRMAutorizeCode", "")
        CostFactorCMB.EditValue = MySetting.SqlGetSetting("Program.CostFactor", InvoiceCostCrmCode.ToString)
        RatioCRMBox.EditValue = MySetting.SqlGetSetting("Program.RatioCRM", "1")

        ' All four lists are bound before the bank and card discount combos below and before the
        ' default warehouse and project codes are set, so those codes can be shown against their
        ' lists.
        SetBankDataSources()
        SetWarehouseSources()
        SetProjectSources()
        SetCardTakhfifAccountSources()
        ' This read passes SettingType.UserSetting and the card discount account read on the next
        ' line does not, so the two accounts are looked up with different setting types.
        BanksNameCMB.EditValue = MySetting.SqlGetSetting("Program.BankAccountcode", BankAccountCode.ToString, SettingType.UserSetting)
        CartTakhfifAccountCMB.EditValue = MySetting.SqlGetSetting("Program.CardTakhfifAccountcode", CatdTakhfifAccountCode.ToString)
        BishAzMojoodiAlarmChk.Checked = ProgramSetting.Invoice.Sell.CheckMojoodiAndPriceInFactor
        MaxMojoodiAlarmchk.Checked = ProgramSetting.Invoice.Buy.CheckMaxMojoodiInInvoiceBuy
        ErrorForStockAvailabilityChk.Checked = ProgramSetting.Invoice.Sell.ErrorForStockAvailability
        DuplicateKalaAlarmChk.Checked = ProgramSetting.Invoice.CheckDuplicateInFactor
        UseComboForGoodsPartNoChk.Checked = ProgramSetting.Invoice.UseComboForGoodsPartNo
        PosChk.Checked = ProgramSetting.Invoice.UsePos
        BarcodeNextRowChk.Checked = ProgramSetting.Invoice.BarcodeNextRow
        SndUnitDefaultChk.Checked = ProgramSetting.Invoice.SndUnitDefault
        InventoryCheckCHK.Checked = ProgramSetting.Invoice.InventoryCheck
        ShowAddCustomerbtnCHK.Checked = ProgramSetting.Invoice.ShowAddCustomerBtn
        PromotionGoodsInsertCHK.Checked = ProgramSetting.Invoice.PromotionGoodsAutoInsert
        SaveAccountCHK.Checked = ProgramSetting.Invoice.SavePersonAccount
        ShowInvoiceBenefitCHK.Checked = ProgramSetting.Invoice.ShowInvoiceBenefit
        AutoSelectVisitor1CHK.Checked = ProgramSetting.Invoice.AutoSelectVisitor1
        AutoSelectVisitor2CHK.Checked = ProgramSetting.Invoice.AutoSelectVisitor2
        NotSelectVisitor1ErrorChk.Checked = ProgramSetting.Invoice.NotSelectVisitor1Error
        NotSelectVisitor2ErrorChk.Checked = ProgramSetting.Invoice.NotSelectVisitor2Error
        StayVisitor1AfterSaveChk.Checked = ProgramSetting.Invoice.StayVisitor1AfterSave
        StayVisitor2AfterSaveChk.Checked = ProgramSetting.Invoice.StayVisitor2AfterSave
        Bank1InvoieCHK.Checked = ProgramSetting.Invoice.ShowBank1ButtonCHK
        Bank2InvoieCHK.Checked = ProgramSetting.Invoice.ShowBank2ButtonCHK
        Bank1TitleBox.EditValue = ProgramSetting.Invoice.FirstBankTitle
        Bank2TitleBox.EditValue = ProgramSetting.Invoice.SecondBankTitle
        ' These codes go into form members rather than editors; whatever shows or saves the bank
        ' buttons' accounts reads them from those members.
        FirstBankAccountCode = ProgramSetting.Invoice.FirstBankAccountCode
        SecondBankAccountCode = ProgramSetting.Invoice.SecondBankAccountCode
        Bank1InvoiceGetFollowNoChk.Checked = ProgramSetting.Invoice.FirstBankGetFollowNoChk
        Bank2InvoiceGetFollowNoChk.Checked = ProgramSetting.Invoice.SecondBankGetFollowNoChk
        WareHouseDefaultCode = ProgramSetting.Invoice.WareHouseDefaultCode
        ' The stored default price group code is used directly as the list position, so code 0
        ' selects the first entry; the items in GheimatCMB must stay in the same order as the
        ' codes.
        GheimatCMB.SelectedIndex = ProgramSetting.Invoice.GroupPriceDefaultCode
        ' The default project comes from the Doc group, not from Invoice like the settings around
        ' it.
        ProjectDefaultCode = ProgramSetting.Doc.ProjectDefaultID
        DefaultQuantityBox.EditValue = ProgramSetting.Invoice.DefaultQuantity
        CustomerComNoBox.EditValue = ProgramSetting.Invoice.CustomerComNo
        AutoPutFactorInNaghdiInvoiceChk.Checked = ProgramSetting.Invoice.AutoPutFactorInNaghdiInvoice
        AutoPutFactorInBankInvoiceChk.Checked = ProgramSetting.Invoice.AutoPutFactorInBankInvoice
        SendSmsPersonInvoicechk.Checked = ProgramSetting.Invoice.SendSmsPersonInvoice

        ScdPayDateSaleInvCHK.Checked = ProgramSetting.Invoice.CreatetScdPayDateSaleInvoice
        ScdPayDateMarjoBeInvCHK.Checked = ProgramSetting.Invoice.CreatetScdPayDateMarjoBeInvoice

        SellAutoDocInvoiceNoChk.Checked = ProgramSetting.Invoice.Sell.UserInvoiceNoForDoc
        FromSellAutoDocInvoiceNoChk.Checked = ProgramSetting.Invoice.FromSell.UserInvoiceNoForDoc
        FromBuyAutoDocInvoiceNoChk.Checked = ProgramSetting.Invoice.FromBuy.UserInvoiceNoForDoc
        BuyAutoDocInvoiceNoChk.Checked = ProgramSetting.Invoice.Buy.UserInvoiceNoForDoc
        TransferAutoDocInvoiceNoChk.Checked = ProgramSetting.Invoice.Transfer.UserInvoiceNoForDoc
        ' The scale (Tarazoo) settings are filled only when the license has that feature; without
        ' it the panel is disabled and the plain goods barcode option is forced on, whatever was
        ' stored.
        If AppVar.LockInfo.CheckFeature(LockCls.Feature.Tarazoo) Then
            SetBarcodeMode(ProgramSetting.Invoice.BarcodeMode)
            ' Each option button gets the result of comparing the stored code type with one enum
            ' value, so a stored type that matches neither leaves both unchecked.
            TarazooUseBarcodeOPT.Checked = ProgramSetting.Invoice.TarazooBarcodeCodeType = ProgramSetting.Invoice.TarazooCodeType.Barcode
            TarazooUseSystemCodeOPT.Checked = ProgramSetting.Invoice.TarazooBarcodeCodeType = ProgramSetting.Invoice.TarazooCodeType.CodeSystem
        Else
            TarazooPNL.Enabled = False
            BarcodeKalaOpt.Checked = True
        End If
        FactorSaresidDayBox.EditValue = ProgramSetting.Invoice.SaresidEndDay
        FactorFollowDayBox.EditValue = ProgramSetting.Invoice.FollowEndDay
        FillUidsWithLimitedPrice()
        ' As with the other Select blocks here, a value with no matching Case leaves all of the
        ' group's option buttons as they were.
        Select Case ProgramSetting.Invoice.GoodsRemainCheckOPT
            Case ProgramSetting.Invoice.GoodsRemainOPT.TotalRemain
                TotalRemainOPT.Checked = True
            Case ProgramSetting.Invoice.GoodsRemainOPT.DetailRemain
                DetailRemainOPT.Checked = True
        End Select
        Select Case ProgramSetting.Invoice.SelectPersonCheckOPt
            Case ProgramSetting.Invoice.SelectPersonOPT.AccountCode
                PersonAccountCodeOPT.Checked = True
            Case ProgramSetting.Invoice.SelectPersonOPT.PersonName
                PersonNameOPT.Checked = True
            Case ProgramSetting.Invoice.SelectPersonOPT.Code
                PersonCodeOPT.Checked = True
        End Select
        Select Case ProgramSetting.Invoice.SelectPosCheckOPt
            Case ProgramSetting.Invoice.SelectPosOPT.SamanKish
                SamanKishOPT.Checked = True
            Case ProgramSetting.Invoice.SelectPosOPT.AsanPardakht
                AsanPardakhtOPT.Checked = True
            Case ProgramSetting.Invoice.SelectPosOPT.BehPardakht
                BehPardakhtOPT.Checked = True
        End Select
        ' Only three modes of DevExpress PopupFilterMode have a button here; any other stored mode
        ' leaves all three search options unchecked.
        Select Case ProgramSetting.Invoice.GoodsSearchMode
            Case DevExpress.XtraEditors.PopupFilterMode.Contains
                GoodSearchContainsOpt.Checked = True
            Case DevExpress.XtraEditors.PopupFilterMode.StartsWith
                GoodSearchBeginWithOpt.Checked = True
            Case DevExpress.XtraEditors.PopupFilterMode.Default
                GoodSearchDefaultOpt.Checked = True
        End Select
        IPBox.EditValue = ProgramSetting.Invoice.PosIP
        PortBox.EditValue = ProgramSetting.Invoice.PosPort
        RatioPosBox.EditValue = ProgramSetting.Invoice.PosRatio
        ' Like the bank button accounts, the POS bank code is kept in a form member instead of an
        ' editor.
        POSBankAccountCode = ProgramSetting.Invoice.PosBankCode
        ' The layout list is filled before the bank list so the layouts can be chosen per bank
        ' once the banks are shown.
        FillCheckInLayoutsList()

        ' The check-in layouts are loaded again into a field after the layout list has been
        ' filled, and before the bank list, whose first bank shows its layout from them once the
        ' list has its values.
        CheckInLays = CheckInBeHesabPrint.LoadCheckInLayouts
        FillBanksList()
        ' The selection handler is called by hand with EventArgs.Empty so the first bank's details
        ' are shown as soon as the form opens, without waiting for the user to change the
        ' selection.
        BanksList_SelectedIndexChanged(BanksList, EventArgs.Empty)

        UserCashChk.Checked = ProgramSetting.Cash.EachUserOneCashAcc

        MainDashboardOpenCHK.Checked = ProgramSetting.Program.OpenMainDashboardOnEnter
        BackUpOnExitChk.Checked = ProgramSetting.Program.BackupOnExit
        SaveFormOnExitChk.Checked = ProgramSetting.Program.SaveFormOnExit
        ' The calendar choice is read from MYDate rather than from ProgramSetting, unlike the
        ' other program options around it.
        MiladiOPT.Checked = MYDate.MiladiDate
        ' The language is read with the user setting type and falls back to "Persian" when nothing
        ' is stored.
        LanguageCMB.Text = MySetting.SqlGetSetting("Program.Language", "Persian", SettingType.UserSetting)
        QueryTimeOutTxt.EditValue = ProgramSetting.DataBase.QueryTimeOut

        btnFirstBackUpPath.Text = ProgramSetting.DataBase.FirstBackUpPath
        btnSecondBackUpPath.Text = ProgramSetting.DataBase.SecondBackUpPath
        teFirstBackUp.EditValue = ProgramSetting.DataBase.FirstBackUpTime
        teSecondBackUp.EditValue = ProgramSetting.DataBase.SecondBackUpTime

        chkFirstBackUpDelete.Checked = ProgramSetting.DataBase.FirstBackUpDelCHK
        chkSecondBackUpDelete.Checked = ProgramSetting.DataBase.SecondBackUpDelCHK
        txtFirstBackDelDay.EditValue = ProgramSetting.DataBase.FirstBackUpDelDay
        txtSecondBackDelDay.EditValue = ProgramSetting.DataBase.SecondBackUpDelDay


        ModemSerialPortNo.EditValue = ProgramSetting.Comunication.ModemSerialPortNo


        SalePrice1strBox.EditValue = ProgramSetting.GoodsPrices.SalePrice1str
        SalePrice2strBox.EditValue = ProgramSetting.GoodsPrices.SalePrice2str
        SalePrice3strBox.EditValue = ProgramSetting.GoodsPrices.SalePrice3str
        SalePrice4strBox.EditValue = ProgramSetting.GoodsPrices.SalePrice4str
        SalePrice5strBox.EditValue = ProgramSetting.GoodsPrices.SalePrice5str


        ' This is the current thread's culture. With no saved value, the currency symbol depends
        ' on the machine's regional settings.
        Dim Culture = Thread.CurrentThread.CurrentCulture
        ' Both the sign and the name fall back to the culture's currency symbol, so on a fresh
        ' setup both boxes show the same text.
        MainCurrencySignBox.Text = MySetting.SqlGetSetting("Style.MainCurrencySign", Culture.NumberFormat.CurrencySymbol, , "CurrencyUnit")
        MainCurrencyNameBox.EditValue = MySetting.SqlGetSetting("Style.MainCurrencyName", Culture.NumberFormat.CurrencySymbol)


        ' The currency sign lists are bound before the three sign combos get their stored codes;
        ' each combo falls back to its own field turned into a string.
        SetCurrencySignDataSources()
        FirstCurrencySignCMB.EditValue = MySetting.SqlGetSetting("Program.CurrencySign1", FirstCurrencySign.ToString)
        FirstCurrencyNameBox.EditValue = MySetting.SqlGetSetting("Style.CurrencyName1", "")
        ' Each currency's base rate and second-part rate fall back to 1 and its name to an empty
        ' value, so an unconfigured currency starts with a 1 to 1 rate.
        BaseRate1Box.EditValue = MySetting.SqlGetSetting("Style.CurrencyBaseRate1", 1)
        FirstCurrencyRateBox.EditValue = MySetting.SqlGetSetting("Style.CurrencyPart2Rate1", 1)
        ' Only the first currency has this label, and its text is the stored sign read from the
        ' Style key, not from the Program key used by the combo.
        Rate1LBL2.Text = MySetting.SqlGetSetting("Style.CurrencySign1", "")
        SndCurrencySignCMB.EditValue = MySetting.SqlGetSetting("Program.CurrencySign2", SndCurrencySign.ToString)
        SndCurrencyNameBox.EditValue = MySetting.SqlGetSetting("Style.CurrencyName2", "")
        BaseRate2Box.EditValue = MySetting.SqlGetSetting("Style.CurrencyBaseRate2", 1)
        SndCurrencyRateBox.EditValue = MySetting.SqlGetSetting("Style.CurrencyPart2Rate2", 1)
        ThdCurrencySignCMB.EditValue = MySetting.SqlGetSetting("Program.CurrencySign3", ThdCurrencySign.ToString)
        ThdCurrencyNameBox.EditValue = MySetting.SqlGetSetting("Style.CurrencyName3", "")
        BaseRate3Box.EditValue = MySetting.SqlGetSetting("Style.CurrencyBaseRate3", 1)
        ThdCurrencyRateBox.EditValue = MySetting.SqlGetSetting("Style.CurrencyPart2Rate3", 1)
        ' The stored value goes through CBool, so the default 0 gives False and any nonzero number
        ' gives True.
        DocRateSelectCHK.Checked = CBool(MySetting.SqlGetSetting("Style.DocRateSelectTabStop", 0, SettingType.UserSetting))

        ' The six rate boxes are editable only with the MultiCurrency feature; the feature is
        ' checked once for each box, and their values are filled above either way.
        BaseRate1Box.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.MultiCurrency)
        BaseRate2Box.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.MultiCurrency)
        BaseRate3Box.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.MultiCurrency)
        FirstCurrencyRateBox.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.MultiCurrency)
        SndCurrencyRateBox.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.MultiCurrency)
        ThdCurrencyRateBox.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.MultiCurrency)

        ' The full PelvaVel.MySetting name reaches the same member that the imported MySetting
        ' name reaches elsewhere in this method.
        WebSiteUserBOX.Text = PelvaVel.MySetting.SqlGetSetting("Program.WebSiteUser", "")
        WebSitePassBOX.Text = PelvaVel.MySetting.SqlGetSetting("Program.WebSitePass", "")

        ' Each SMS template falls back to a text kept in the project resources, so a template
        ' never saved still shows a usable default.
        MandehHesabSMSTxt.Text = PelvaVel.MySetting.SqlGetSetting("Style.MandehHesabSMSTxt", My.Resources.Resources.MandehHesabSMSdefaultTxt)
        WelComSMSTxt.Text = PelvaVel.MySetting.SqlGetSetting("Style.WelComSMSTxt", My.Resources.Resources.MandehHesabSMSdefaultTxt)
        ' Only the invoice SMS template is read with the user setting type; the other templates
        ' here use the default type.
        InvoiceSMSBox.Text = MySetting.SqlGetSetting("Style.InvoiceSMSTxt", My.Resources.Resources.DocSMSdefaultTxt, SettingType.UserSetting)
        CheckinSmsTxt.Text = MySetting.SqlGetSetting("Style.CheckinSmsTxt", My.Resources.Resources.CheckinSMSdefaultTxt)
        GhestSmsTxt.Text = MySetting.SqlGetSetting("Style.GhestinSmsTxt", My.Resources.Resources.GhestinSMSdefaultTxt)
        DocSmsTxt.Text = MySetting.SqlGetSetting("Style.DocSmsTxt", My.Resources.Resources.DocSMSdefaultTxt)
        FreeSMSTXTBox.Text = MySetting.SqlGetSetting("Style.FreeSmsTxt", My.Resources.Resources.FreeSMSDefaultText)
        BirthDaySmsTXT.Text = MySetting.SqlGetSetting("Style.BirthDaySmsTxt", My.Resources.Resources.BirthDaySmsDefualtTXT)
        ' Both reminder day gaps fall back to 3 and are read per user, and they are assigned to
        ' the spin editors' Value.
        CheckSMSDaysGapBox.Value = MySetting.SqlGetSetting("Style.CheckSMSDayGap", 3, SettingType.UserSetting)
        GhestSMSDaysGapBox.Value = MySetting.SqlGetSetting("Style.GhestSMSDayGap", 3, SettingType.UserSetting)

        ' Only the customer club and internet panel send types have a button here; any other
        ' stored type leaves both unchecked.
        Select Case ProgramSetting.SMS.SmsSendTypeOPT


            Case ProgramSetting.SmsSendType.CustomerClub
                CustomerClubOPT.Checked = True
            Case ProgramSetting.SmsSendType.InternetPanel

                InternetOPT.Checked = True

        End Select

        SecurityCodeSMStxt.Text = ProgramSetting.SMS.SecurityCode

        SendAutomaticCheckInCHK.Checked = ProgramSetting.SMS.CheckAuto
        SendAutomaticGhestCHK.Checked = ProgramSetting.SMS.GhestAuto
        ' If assigning the first time throws, the second is skipped too, and the empty Catch lets
        ' the rest of the form still fill.
        Try
            TimeAutomaticCheckIn.EditValue = ProgramSetting.SMS.CheckTime
            TimeAutomaticGhestIn.EditValue = ProgramSetting.SMS.GhestTime
        Catch ex As Exception

        End Try
        APICodeSMStxt.Text = ProgramSetting.SMS.ApiKey
        SenderNotxt.Text = ProgramSetting.SMS.Number
        ' Any exception in this block is shown in a message box and ends the block, so the fields
        ' after the one that failed keep their earlier values; if ScdPayTime fails, for example,
        ' none of the comment, receiver or title boxes is filled.
        Try


            ' The times fall back to Nothing when no value is stored and are assigned to the
            ' editors' Time property.
            ScdPayTime.Time = MySetting.SqlGetSetting("Style.ScdPayTime", Nothing)
            ScdFollowTime.Time = MySetting.SqlGetSetting("Style.ScdFollowTime", Nothing)
            ScdPayMarjobeTime.Time = MySetting.SqlGetSetting("Style.ScdPayMarjobeTime", Nothing)
            ScdFollowMarjoBeTime.Time = MySetting.SqlGetSetting("Style.ScdFollowMarjoBeTime", Nothing)

            ScdPayDateCommentBOX.Text = MySetting.SqlGetSetting("Style.ScdPayDateCommentBOX", Nothing)
            ScdFollowDateCommentBOX.Text = MySetting.SqlGetSetting("Style.ScdFollowDateCommentBOX", Nothing)
            ScdPayDateMarjoBeCommentBOX.Text = MySetting.SqlGetSetting("Style.ScdPayDateMarjoBeCommentBOX", Nothing)
            ScdFollowDateMarjoBeCommentBOX.Text = MySetting.SqlGetSetting("Style.ScdFollowDateMarjoBeCommentBOX", Nothing)

            ' Each receiver is stored as a user id that falls back to 1; the user's UName is what
            ' the combo shows, and any exception from GetUser or from reading UName ends this
            ' block in the message box below.
            ScdSaleReceiverCmb.EditValue = UserManagerCls.GetUser(MySetting.SqlGetSetting("Style.ScdSaleReceiverCmb", 1), "").UName
            ScdSaleTitleBox.EditValue = MySetting.SqlGetSetting("Style.ScdSaleTitleBox", Nothing)

            ScdFollowSaleReceiverCmb.EditValue = UserManagerCls.GetUser(MySetting.SqlGetSetting("Style.ScdFollowSaleReceiverCmb", 1), "").UName
            ScdFollowSaleTitleBox.EditValue = MySetting.SqlGetSetting("Style.ScdFollowSaleTitleBox", Nothing)

            ScdMarjobeReceiverCmb.EditValue = UserManagerCls.GetUser(MySetting.SqlGetSetting("Style.ScdMarjobeReceiverCmb", 1), "").UName
            ScdMarjobeTitleBox.EditValue = MySetting.SqlGetSetting("Style.ScdMarjobeTitleBox", Nothing)

            ScdFollowMarjobeReceiverCmb.EditValue = UserManagerCls.GetUser(MySetting.SqlGetSetting("Style.ScdFollowMarjobeReceiverCmb", 1), "").UName
            ScdFollowMrjobeTitleBox.EditValue = MySetting.SqlGetSetting("Style.ScdFollowMrjobeTitleBox", Nothing)
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message)
        End Try
        ' The transfer price method has three buttons; a stored value that matches none of them
        ' leaves all three unchecked.
        Select Case ProgramSetting.Transfer.GoodTransferPriceOPT
            Case ProgramSetting.GoodTransferPrice.LastFee
                LastFeeOPT.Checked = True
            Case ProgramSetting.GoodTransferPrice.Avg
                AvgOPT.Checked = True
            Case ProgramSetting.GoodTransferPrice.Fifo
                FifoOPT.Checked = True
        End Select
        ' ";0;0;0" is appended so the split always gives at least three parts: a stored "2"
        ' becomes "2;0;0;0", which fills 2, 0 and 0, and the default "0;2;0" becomes
        ' "0;2;0;0;0;0", which fills 0, 2 and 0 and ignores the extra parts.
        Dim setting As String = MySetting.SqlGetSetting("Style.NumberSetting", "0;2;0", SettingType.UserSetting, "NumberSetting") + ";0;0;0"
        Dim settings = setting.Split(";"c)
        CurBox.EditValue = settings(0)
        PerBox.EditValue = settings(1)
        FloatBox.EditValue = settings(2)
        TajmieeBox.EditValue = MySetting.SqlGetSetting("Program.Tajmiee", "", , "Tajmiee")
        ' The number of days added to expense checks falls back to "10" when nothing is stored.
        KharjCheckAddDayBOX.EditValue = MySetting.SqlGetSetting("Program.KharjCheckAddDay", "10", , "KharjCheckAddDay")

        AvarezBOX.EditValue = MySetting.SqlGetSetting("Program.Avarez", "", , "Avarez")
        MaliatBOX.EditValue = MySetting.SqlGetSetting("Program.Maliat", "", , "Maliat")


        ProgramTitleBox.EditValue = MySetting.SqlGetSetting("Program.ProgramTitle", "", , "ProgramTitle")


        ' CBool turns the stored text into a Boolean, so the default "false" leaves each startup
        ' schedule option unchecked.
        CheckOutToScaduleOnStartupChk.Checked = CBool(MySetting.SqlGetSetting("Style.CheckOutToScaduleOnStartupChk", "false", SettingType.UserSetting, "CheckOutToScaduleOnStartupChk"))
        CheckInToScaduleOnStartupChk.Checked = CBool(MySetting.SqlGetSetting("Style.CheckInToScaduleOnStartupChk", "false", SettingType.UserSetting, "CheckInToScaduleOnStartupChk"))
        GhestInToScaduleOnStartupChk.Checked = CBool(MySetting.SqlGetSetting("Style.GhestInToScaduleOnStartupChk", "false", SettingType.UserSetting, "GhestInToScaduleOnStartupChk"))
        ' The three day counts fall back to 0 and are read per user; each box reads its own key.
        CheckOutDaysToDateBox.Value = MySetting.SqlGetSetting("Style.CheckDaysToDate", 0, SettingType.UserSetting)
        CheckInDaysToDateBox.Value = MySetting.SqlGetSetting("Style.CheckInDaysToDateBox", 0, SettingType.UserSetting)
        GhestDaysToDateBox.Value = MySetting.SqlGetSetting("Style.GhestDaysToDateBox", 0, SettingType.UserSetting)
        ' Only members of the admin group get the user list filled and these panels enabled;
        ' everyone else sees the same values but cannot change them.
        If AppVar.CurrentUser.UserGroupId = UserLoginManager.AdminGroupID Then
            FillUsers()
            CashAdminOnly.Enabled = True
            InvoiceAdminOnly.Enabled = True
            ProgAdminOnlyPanel.Enabled = True
            ShortCutsAdminPanel.Enabled = True
            ' InventoryCheckCHK was filled earlier for every user, but only an admin can change
            ' it.
            InventoryCheckCHK.Enabled = True
            CurrencyMainLayout.Enabled = True
            DeleteDocAndInvoiceLogBtn.Enabled = True
        Else
            CashAdminOnly.Enabled = False
            InvoiceAdminOnly.Enabled = False
            ProgAdminOnlyPanel.Enabled = False
            ShortCutsAdminPanel.Enabled = False
            InventoryCheckCHK.Enabled = False
            CurrencyMainLayout.Enabled = False
            DeleteDocAndInvoiceLogBtn.Enabled = False
        End If
        ' Each printer plug-in is asked for its settings tab, passing AppVar.IsAdmin rather than
        ' the group check above, and a tab that comes back is appended to MainTb.
        For Each item In MainForm.PrinterPlugIns
            ' An exception from one plug-in is swallowed and the loop moves on to the next one, so
            ' one failing plug-in does not stop the form from filling.
            Try
                Dim Tabpage = item.GetSettingTab(AppVar.IsAdmin)
                If Tabpage IsNot Nothing Then
                    MainTb.Controls.Add(Tabpage)
                End If
                ' The tab is added to the collection even when it is Nothing, so the collection
                ' holds one entry for each plug-in that returned without an exception.
                PrinterPlugInsCollection.Add(Tabpage)
            Catch ex As Exception

            End Try
        Next
        ' This loop works the same way for the PlugIns_01 list: tabs that come back are appended
        ' to MainTb, every returned value goes into PlugInsCollection_01, and exceptions are
        ' skipped.
        For Each item In MainForm.PlugIns_01
            Try
                Dim Tabpage = item.GetSettingTab(AppVar.IsAdmin)
                If Tabpage IsNot Nothing Then
                    MainTb.Controls.Add(Tabpage)
                End If
                PlugInsCollection_01.Add(Tabpage)
            Catch ex As Exception

            End Try
        Next

    End Sub
 
End Class
