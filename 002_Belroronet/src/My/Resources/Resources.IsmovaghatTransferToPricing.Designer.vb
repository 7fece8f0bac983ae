Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property IsmovaghatTransferForInventoryErr() As String
            Get
                Return ResourceManager.GetString("IsmovaghatTransferForInventoryErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KarbarGheirGhabelTaghir() As String
            Get
                Return ResourceManager.GetString("KarbarGheirGhabelTaghir", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KilometerTXT() As String
            Get
                Return ResourceManager.GetString("KilometerTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LargImageSizeErr() As String
            Get
                Return ResourceManager.GetString("LargImageSizeErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LastLayoutsCantDeleteMsg() As String
            Get
                Return ResourceManager.GetString("LastLayoutsCantDeleteMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property latitudeTXT() As String
            Get
                Return ResourceManager.GetString("latitudeTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LayoutHasFilterMsg() As String
            Get
                Return ResourceManager.GetString("LayoutHasFilterMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LayoutManagerFormCapGrid() As String
            Get
                Return ResourceManager.GetString("LayoutManagerFormCapGrid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LayoutManagerFormCapPrint() As String
            Get
                Return ResourceManager.GetString("LayoutManagerFormCapPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LayoutManagerMenuTXT() As String
            Get
                Return ResourceManager.GetString("LayoutManagerMenuTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LayOutNameRequest() As String
            Get
                Return ResourceManager.GetString("LayOutNameRequest", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LayoutNotSavedErrorRiseSavin() As String
            Get
                Return ResourceManager.GetString("LayoutNotSavedErrorRiseSavin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LayoutSavedSuccessfully() As String
            Get
                Return ResourceManager.GetString("LayoutSavedSuccessfully", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LayoutSuccessfulSaved() As String
            Get
                Return ResourceManager.GetString("LayoutSuccessfulSaved", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LayoutTypeNotFound() As String
            Get
                Return ResourceManager.GetString("LayoutTypeNotFound", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LeadAcconts_Permanent() As String
            Get
                Return ResourceManager.GetString("LeadAcconts_Permanent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LeadAcconts_Temp() As String
            Get
                Return ResourceManager.GetString("LeadAcconts_Temp", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LeadAccountChangeHasTafsilErr() As String
            Get
                Return ResourceManager.GetString("LeadAccountChangeHasTafsilErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LeadAccountCodeIsDublicateErr() As String
            Get
                Return ResourceManager.GetString("LeadAccountCodeIsDublicateErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LeadAccountToString() As String
            Get
                Return ResourceManager.GetString("LeadAccountToString", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to LegendHS.
        '''</summary>
        Friend ReadOnly Property LegendHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LegendHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LoadLayoutFromFileMenuTXT() As String
            Get
                Return ResourceManager.GetString("LoadLayoutFromFileMenuTXT", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to lock.
        '''</summary>
        Friend ReadOnly Property lock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("lock", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Lock_SoftWareLockIsSuspendErr() As String
            Get
                Return ResourceManager.GetString("Lock_SoftWareLockIsSuspendErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LockDateExpired() As String
            Get
                Return ResourceManager.GetString("LockDateExpired", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LockHIDNotFoundOnServerOrIsLostedOrIsDamaged() As String
            Get
                Return ResourceManager.GetString("LockHIDNotFoundOnServerOrIsLostedOrIsDamaged", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LockNotForThisVersion() As String
            Get
                Return ResourceManager.GetString("LockNotForThisVersion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LockNotFoundAndDemoWillRunMsg() As String
            Get
                Return ResourceManager.GetString("LockNotFoundAndDemoWillRunMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LockNotFoundMsg() As String
            Get
                Return ResourceManager.GetString("LockNotFoundMsg", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to logoff.
        '''</summary>
        Friend ReadOnly Property logoff() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("logoff", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property LogofMsg() As String
            Get
                Return ResourceManager.GetString("LogofMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LongitudeTXT() As String
            Get
                Return ResourceManager.GetString("LongitudeTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MaliatArzeshAfzodeh() As String
            Get
                Return ResourceManager.GetString("MaliatArzeshAfzodeh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MaliatInAccountCode() As String
            Get
                Return ResourceManager.GetString("MaliatInAccountCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MaliatOutAccountCode() As String
            Get
                Return ResourceManager.GetString("MaliatOutAccountCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mandeh() As String
            Get
                Return ResourceManager.GetString("Mandeh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MandehHesabSMSdefaultTxt() As String
            Get
                Return ResourceManager.GetString("MandehHesabSMSdefaultTxt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to ManFormBackmehr.
        '''</summary>
        Friend ReadOnly Property ManFormBackmehr() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ManFormBackmehr", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MaxNoConCurrentClientErr() As String
            Get
                Return ResourceManager.GetString("MaxNoConCurrentClientErr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to Belroro17BackGround.
        '''</summary>
        Friend ReadOnly Property Belroro17BackGround() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Belroro17BackGround", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to Mehrnewbackground.
        '''</summary>
        Friend ReadOnly Property Mehrnewbackground() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Mehrnewbackground", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to menuimage.
        '''</summary>
        Friend ReadOnly Property menuimage() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("menuimage", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MobileIsDuplicateErr() As String
            Get
                Return ResourceManager.GetString("MobileIsDuplicateErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MobileNoProblem() As String
            Get
                Return ResourceManager.GetString("MobileNoProblem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MobileNotCorrectErr() As String
            Get
                Return ResourceManager.GetString("MobileNotCorrectErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MobileNotInsertErr() As String
            Get
                Return ResourceManager.GetString("MobileNotInsertErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MoreThanOneRecordsExistForInvoiceNoMsg() As String
            Get
                Return ResourceManager.GetString("MoreThanOneRecordsExistForInvoiceNoMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Movadian_ConnectionTestIsNotSuccessful() As String
            Get
                Return ResourceManager.GetString("Movadian_ConnectionTestIsNotSuccessful", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Movadian_ConnectionTestIsSuccessful() As String
            Get
                Return ResourceManager.GetString("Movadian_ConnectionTestIsSuccessful", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to msg.
        '''</summary>
        Friend ReadOnly Property msg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("msg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property MsgGroup1NotValid() As String
            Get
                Return ResourceManager.GetString("MsgGroup1NotValid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgGroup2NotValid() As String
            Get
                Return ResourceManager.GetString("MsgGroup2NotValid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgLockUpdatedSuccessfully() As String
            Get
                Return ResourceManager.GetString("MsgLockUpdatedSuccessfully", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgMarkupAmountforSaleCols() As String
            Get
                Return ResourceManager.GetString("MsgMarkupAmountforSaleCols", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgMarkupPercentageforSaleCols() As String
            Get
                Return ResourceManager.GetString("MsgMarkupPercentageforSaleCols", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgNameNotValid() As String
            Get
                Return ResourceManager.GetString("MsgNameNotValid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgNoBuyColAvailable() As String
            Get
                Return ResourceManager.GetString("MsgNoBuyColAvailable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgNoCheckInBank() As String
            Get
                Return ResourceManager.GetString("MsgNoCheckInBank", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgSaving() As String
            Get
                Return ResourceManager.GetString("MsgSaving", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgSellectOneSaleCol() As String
            Get
                Return ResourceManager.GetString("MsgSellectOneSaleCol", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgWait() As String
            Get
                Return ResourceManager.GetString("MsgWait", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MsgWrongRegCode() As String
            Get
                Return ResourceManager.GetString("MsgWrongRegCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MultiCheckToBank() As String
            Get
                Return ResourceManager.GetString("MultiCheckToBank", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MultiCheckToCash() As String
            Get
                Return ResourceManager.GetString("MultiCheckToCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MultiCheckToEsterdad() As String
            Get
                Return ResourceManager.GetString("MultiCheckToEsterdad", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MultiCheckToPass() As String
            Get
                Return ResourceManager.GetString("MultiCheckToPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MultiCheckToUnPass() As String
            Get
                Return ResourceManager.GetString("MultiCheckToUnPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MultiCurNotActiveMSG() As String
            Get
                Return ResourceManager.GetString("MultiCurNotActiveMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MultiGhestToUnPass() As String
            Get
                Return ResourceManager.GetString("MultiGhestToUnPass", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NameNotInsertErr() As String
            Get
                Return ResourceManager.GetString("NameNotInsertErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NameNotSelected() As String
            Get
                Return ResourceManager.GetString("NameNotSelected", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NameTarh() As String
            Get
                Return ResourceManager.GetString("NameTarh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NamGrooh() As String
            Get
                Return ResourceManager.GetString("NamGrooh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NetworkLock() As String
            Get
                Return ResourceManager.GetString("NetworkLock", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to NewMsg.
        '''</summary>
        Friend ReadOnly Property NewMsg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewMsg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property No() As String
            Get
                Return ResourceManager.GetString("No", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoAccessPosInThisInvoice() As String
            Get
                Return ResourceManager.GetString("NoAccessPosInThisInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoAllowToSaveForDiscountCard() As String
            Get
                Return ResourceManager.GetString("NoAllowToSaveForDiscountCard", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoCheckForSMS() As String
            Get
                Return ResourceManager.GetString("NoCheckForSMS", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoConnectionExitMsg() As String
            Get
                Return ResourceManager.GetString("NoConnectionExitMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoFilterCap() As String
            Get
                Return ResourceManager.GetString("NoFilterCap", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoHasSupportErr() As String
            Get
                Return ResourceManager.GetString("NoHasSupportErr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to NoImg.
        '''</summary>
        Friend ReadOnly Property NoImg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoImg", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property NoPersonBirthDay() As String
            Get
                Return ResourceManager.GetString("NoPersonBirthDay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoRowSelected() As String
            Get
                Return ResourceManager.GetString("NoRowSelected", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoRowSelected1() As String
            Get
                Return ResourceManager.GetString("NoRowSelected1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotAllowedDeleteCurrentUserGroupMsg() As String
            Get
                Return ResourceManager.GetString("NotAllowedDeleteCurrentUserGroupMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotAllowedDeleteCurrentUserMsg() As String
            Get
                Return ResourceManager.GetString("NotAllowedDeleteCurrentUserMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotAllowedEditGridMsg() As String
            Get
                Return ResourceManager.GetString("NotAllowedEditGridMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotAllowedEmptyFactor() As String
            Get
                Return ResourceManager.GetString("NotAllowedEmptyFactor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotAllowedEmptyInventory() As String
            Get
                Return ResourceManager.GetString("NotAllowedEmptyInventory", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotAllowedEmptyTransfer() As String
            Get
                Return ResourceManager.GetString("NotAllowedEmptyTransfer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotAllowedInAmoozeshVersion() As String
            Get
                Return ResourceManager.GetString("NotAllowedInAmoozeshVersion", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotAllowedPolicyMsg() As String
            Get
                Return ResourceManager.GetString("NotAllowedPolicyMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotAllowedToChangeAmountOfUsedCheck() As String
            Get
                Return ResourceManager.GetString("NotAllowedToChangeAmountOfUsedCheck", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotAllowedToEditLockDocMsg() As String
            Get
                Return ResourceManager.GetString("NotAllowedToEditLockDocMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotAnyAccountsDefined() As String
            Get
                Return ResourceManager.GetString("NotAnyAccountsDefined", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotAnyCheckForOut() As String
            Get
                Return ResourceManager.GetString("NotAnyCheckForOut", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotAvailableForDemoVer() As String
            Get
                Return ResourceManager.GetString("NotAvailableForDemoVer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotChooseColorWarning() As String
            Get
                Return ResourceManager.GetString("NotChooseColorWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotChooseSerialNoWarning() As String
            Get
                Return ResourceManager.GetString("NotChooseSerialNoWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotChooseSizeWarning() As String
            Get
                Return ResourceManager.GetString("NotChooseSizeWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotChooseWareHouseWarning() As String
            Get
                Return ResourceManager.GetString("NotChooseWareHouseWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotConnectToInternet() As String
            Get
                Return ResourceManager.GetString("NotConnectToInternet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotCorectDateFormatMsg() As String
            Get
                Return ResourceManager.GetString("NotCorectDateFormatMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotCorrectGridInfoManager() As String
            Get
                Return ResourceManager.GetString("NotCorrectGridInfoManager", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotDeleteInventoryRelationToInvoiceOrTransfer() As String
            Get
                Return ResourceManager.GetString("NotDeleteInventoryRelationToInvoiceOrTransfer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotDeleteTransferErr() As String
            Get
                Return ResourceManager.GetString("NotDeleteTransferErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotExsistGoodInInventoryErr() As String
            Get
                Return ResourceManager.GetString("NotExsistGoodInInventoryErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotExsistGoodInInvoiceErr() As String
            Get
                Return ResourceManager.GetString("NotExsistGoodInInvoiceErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotExsistGoodInTransferErr() As String
            Get
                Return ResourceManager.GetString("NotExsistGoodInTransferErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotImportAnyPerson() As String
            Get
                Return ResourceManager.GetString("NotImportAnyPerson", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotInsertedInvoiceAndTransferSerial() As String
            Get
                Return ResourceManager.GetString("NotInsertedInvoiceAndTransferSerial", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotMachProjectOfChecksError() As String
            Get
                Return ResourceManager.GetString("NotMachProjectOfChecksError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotMatchGoodInInventoryDetailErr() As String
            Get
                Return ResourceManager.GetString("NotMatchGoodInInventoryDetailErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotMatchGoodInInvoiceDetailErr() As String
            Get
                Return ResourceManager.GetString("NotMatchGoodInInvoiceDetailErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotMatchGoodInTransferDetailErr() As String
            Get
                Return ResourceManager.GetString("NotMatchGoodInTransferDetailErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotOutInvoiceSerialErr() As String
            Get
                Return ResourceManager.GetString("NotOutInvoiceSerialErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotPosibleToEditTableErr() As String
            Get
                Return ResourceManager.GetString("NotPosibleToEditTableErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotPossibleToDeleteDefaultPersonGroup() As String
            Get
                Return ResourceManager.GetString("NotPossibleToDeleteDefaultPersonGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotSaved() As String
            Get
                Return ResourceManager.GetString("NotSaved", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotSelectBankForbank1() As String
            Get
                Return ResourceManager.GetString("NotSelectBankForbank1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotSelectBankForPos() As String
            Get
                Return ResourceManager.GetString("NotSelectBankForPos", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotSelectedVisitorErr() As String
            Get
                Return ResourceManager.GetString("NotSelectedVisitorErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotSuccecfulAction() As String
            Get
                Return ResourceManager.GetString("NotSuccecfulAction", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotSuccessPosPayment() As String
            Get
                Return ResourceManager.GetString("NotSuccessPosPayment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotValidAccount() As String
            Get
                Return ResourceManager.GetString("NotValidAccount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotValidActionForThisSchemOfGrid() As String
            Get
                Return ResourceManager.GetString("NotValidActionForThisSchemOfGrid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotValidateVisitror() As String
            Get
                Return ResourceManager.GetString("NotValidateVisitror", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotValidDongleCode() As String
            Get
                Return ResourceManager.GetString("NotValidDongleCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NotValidVerificationCode() As String
            Get
                Return ResourceManager.GetString("NotValidVerificationCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NoveDastrasi() As String
            Get
                Return ResourceManager.GetString("NoveDastrasi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ObBankComment() As String
            Get
                Return ResourceManager.GetString("ObBankComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ObCashComment() As String
            Get
                Return ResourceManager.GetString("ObCashComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ObCheckInBankComment() As String
            Get
                Return ResourceManager.GetString("ObCheckInBankComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ObCheckInComment() As String
            Get
                Return ResourceManager.GetString("ObCheckInComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ObCheckOutComment() As String
            Get
                Return ResourceManager.GetString("ObCheckOutComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ObCreatorComment() As String
            Get
                Return ResourceManager.GetString("ObCreatorComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ObDebtorComment() As String
            Get
                Return ResourceManager.GetString("ObDebtorComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ObGoodsRemainComment() As String
            Get
                Return ResourceManager.GetString("ObGoodsRemainComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ObOtherDebtsComment() As String
            Get
                Return ResourceManager.GetString("ObOtherDebtsComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ObOtherWelthComment() As String
            Get
                Return ResourceManager.GetString("ObOtherWelthComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ObTankhahComment() As String
            Get
                Return ResourceManager.GetString("ObTankhahComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ok() As String
            Get
                Return ResourceManager.GetString("Ok", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpenImgDialogtitle() As String
            Get
                Return ResourceManager.GetString("OpenImgDialogtitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OpeningBalance_DocumentCanNotDeleteErr() As String
            Get
                Return ResourceManager.GetString("OpeningBalance_DocumentCanNotDeleteErr", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to OpenSelectedItemHS.
        '''</summary>
        Friend ReadOnly Property OpenSelectedItemHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OpenSelectedItemHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property OrTXT() As String
            Get
                Return ResourceManager.GetString("OrTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OtherDebtsTxt() As String
            Get
                Return ResourceManager.GetString("OtherDebtsTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property OtherWealthTxt() As String
            Get
                Return ResourceManager.GetString("OtherWealthTxt", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to PardakhtCheck.
        '''</summary>
        Friend ReadOnly Property PardakhtCheck() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PardakhtCheck", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PartnersPerMore100Err() As String
            Get
                Return ResourceManager.GetString("PartnersPerMore100Err", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to passdarhesabcheck.
        '''</summary>
        Friend ReadOnly Property passdarhesabcheck() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("passdarhesabcheck", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to PassdarKharejCheck.
        '''</summary>
        Friend ReadOnly Property PassdarKharejCheck() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PassdarKharejCheck", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to PasteHS.
        '''</summary>
        Friend ReadOnly Property PasteHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PasteHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PathNotFound() As String
            Get
                Return ResourceManager.GetString("PathNotFound", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to pay.
        '''</summary>
        Friend ReadOnly Property pay() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pay", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to Payment.
        '''</summary>
        Friend ReadOnly Property Payment() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Payment", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to payment-icon-30.
        '''</summary>
        Friend ReadOnly Property payment_icon_30() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("payment-icon-30", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PaymentDateTXT() As String
            Get
                Return ResourceManager.GetString("PaymentDateTXT", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to Persian.
        '''</summary>
        Friend ReadOnly Property Persian() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Persian", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PersonAccountPropertyViewAccountCode() As String
            Get
                Return ResourceManager.GetString("PersonAccountPropertyViewAccountCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonAccountPropertyViewCode() As String
            Get
                Return ResourceManager.GetString("PersonAccountPropertyViewCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonAccountPropertyViewComment() As String
            Get
                Return ResourceManager.GetString("PersonAccountPropertyViewComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonAccountPropertyViewCredit() As String
            Get
                Return ResourceManager.GetString("PersonAccountPropertyViewCredit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonAccountPropertyViewGroup1() As String
            Get
                Return ResourceManager.GetString("PersonAccountPropertyViewGroup1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonAccountPropertyViewGroup2() As String
            Get
                Return ResourceManager.GetString("PersonAccountPropertyViewGroup2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonAccountPropertyViewIntroducer() As String
            Get
                Return ResourceManager.GetString("PersonAccountPropertyViewIntroducer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonAccountPropertyViewRemain() As String
            Get
                Return ResourceManager.GetString("PersonAccountPropertyViewRemain", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonAccountPropertyViewTitle() As String
            Get
                Return ResourceManager.GetString("PersonAccountPropertyViewTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonAccountPropertyViewVisitorPer() As String
            Get
                Return ResourceManager.GetString("PersonAccountPropertyViewVisitorPer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonAccountTXT() As String
            Get
                Return ResourceManager.GetString("PersonAccountTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonBirthDayProblem() As String
            Get
                Return ResourceManager.GetString("PersonBirthDayProblem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonCodeInputMsg() As String
            Get
                Return ResourceManager.GetString("PersonCodeInputMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonCommentTXT() As String
            Get
                Return ResourceManager.GetString("PersonCommentTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonCreditIsBiggerSaghfERR() As String
            Get
                Return ResourceManager.GetString("PersonCreditIsBiggerSaghfERR", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonGroupFormCaption() As String
            Get
                Return ResourceManager.GetString("PersonGroupFormCaption", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonListCap() As String
            Get
                Return ResourceManager.GetString("PersonListCap", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonNotFoundException() As String
            Get
                Return ResourceManager.GetString("PersonNotFoundException", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PersonRemainTXT() As String
            Get
                Return ResourceManager.GetString("PersonRemainTXT", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to pmt.
        '''</summary>
        Friend ReadOnly Property pmt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pmt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        '''<summary>
        '''  Looks up a localized Bitmap similar to pos.
        '''</summary>
        Friend ReadOnly Property pos() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pos", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PosBankComment() As String
            Get
                Return ResourceManager.GetString("PosBankComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PosBankDocComment() As String
            Get
                Return ResourceManager.GetString("PosBankDocComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PosSaveEditInvoiceErr() As String
            Get
                Return ResourceManager.GetString("PosSaveEditInvoiceErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PosSuccessAndNotSaveDocErr() As String
            Get
                Return ResourceManager.GetString("PosSuccessAndNotSaveDocErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PosTransactionNotSuccessfulMSG() As String
            Get
                Return ResourceManager.GetString("PosTransactionNotSuccessfulMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PosTransactionSuccessfulMSG() As String
            Get
                Return ResourceManager.GetString("PosTransactionSuccessfulMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PricingDeleteWarningMsg() As String
            Get
                Return ResourceManager.GetString("PricingDeleteWarningMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property PricingNotFoundException() As String
            Get
                Return ResourceManager.GetString("PricingNotFoundException", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
