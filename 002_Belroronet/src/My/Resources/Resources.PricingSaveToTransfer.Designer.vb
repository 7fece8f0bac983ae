Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    Friend Partial Module Resources
        
        Friend ReadOnly Property PricingSaveMsg() As String
            Get
                Return ResourceManager.GetString("PricingSaveMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property PricingToStringFormat() As String
            Get
                Return ResourceManager.GetString("PricingToStringFormat", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrintHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property PrintLayoutChangeToNewLayoutIdMsg() As String
            Get
                Return ResourceManager.GetString("PrintLayoutChangeToNewLayoutIdMsg", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property PrintPreviewHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintPreviewHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property printsetting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("printsetting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ProtectFormHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ProtectFormHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ProtectSubdocumentHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ProtectSubdocumentHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property QtyTransferErrr() As String
            Get
                Return ResourceManager.GetString("QtyTransferErrr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property QuantityCMBCaption_Color() As String
            Get
                Return ResourceManager.GetString("QuantityCMBCaption_Color", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property QuantityCMBCaption_Quantity() As String
            Get
                Return ResourceManager.GetString("QuantityCMBCaption_Quantity", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property QuantityCMBCaption_Serial() As String
            Get
                Return ResourceManager.GetString("QuantityCMBCaption_Serial", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property QuantityCMBCaption_Size() As String
            Get
                Return ResourceManager.GetString("QuantityCMBCaption_Size", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property QuantityCMBCaption_WareHouse() As String
            Get
                Return ResourceManager.GetString("QuantityCMBCaption_WareHouse", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property QuantityLessThanAcceptable() As String
            Get
                Return ResourceManager.GetString("QuantityLessThanAcceptable", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property questionIMG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("questionIMG", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property RASSMessage() As String
            Get
                Return ResourceManager.GetString("RASSMessage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ReceverTXT() As String
            Get
                Return ResourceManager.GetString("ReceverTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RemainWithInvoiceTXT() As String
            Get
                Return ResourceManager.GetString("RemainWithInvoiceTXT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property repair() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("repair", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RepeatHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RepeatHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property RePricingGoodsAlarm() As String
            Get
                Return ResourceManager.GetString("RePricingGoodsAlarm", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property RestartHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RestartHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Restor() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Restor", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property RestoreAsk() As String
            Get
                Return ResourceManager.GetString("RestoreAsk", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RestoreDoneSuccess() As String
            Get
                Return ResourceManager.GetString("RestoreDoneSuccess", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RestoreFromCapGrid() As String
            Get
                Return ResourceManager.GetString("RestoreFromCapGrid", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RestoreFromCapPrint() As String
            Get
                Return ResourceManager.GetString("RestoreFromCapPrint", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RestoreInProgress() As String
            Get
                Return ResourceManager.GetString("RestoreInProgress", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RestoreStarted() As String
            Get
                Return ResourceManager.GetString("RestoreStarted", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Retry() As String
            Get
                Return ResourceManager.GetString("Retry", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RongSqlServerVersion() As String
            Get
                Return ResourceManager.GetString("RongSqlServerVersion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RooznamehListCaption() As String
            Get
                Return ResourceManager.GetString("RooznamehListCaption", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RowChangedSienceOpenGird() As String
            Get
                Return ResourceManager.GetString("RowChangedSienceOpenGird", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RowIsUsedAndCantDelete() As String
            Get
                Return ResourceManager.GetString("RowIsUsedAndCantDelete", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property RowLinkedBefore() As String
            Get
                Return ResourceManager.GetString("RowLinkedBefore", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SabtBtn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SabtBtn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Safebox() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Safebox", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property SalePriceIsNotValid() As String
            Get
                Return ResourceManager.GetString("SalePriceIsNotValid", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SalePriceTXT() As String
            Get
                Return ResourceManager.GetString("SalePriceTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SameWareHoseFromAndWareHoseToErr() As String
            Get
                Return ResourceManager.GetString("SameWareHoseFromAndWareHoseToErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SameWareHouseSelected() As String
            Get
                Return ResourceManager.GetString("SameWareHouseSelected", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property save_share() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("save&share", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property SaveChangesMSG() As String
            Get
                Return ResourceManager.GetString("SaveChangesMSG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SaveCurrentLayoutDashboardAarm() As String
            Get
                Return ResourceManager.GetString("SaveCurrentLayoutDashboardAarm", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SaveFormCapGrid() As String
            Get
                Return ResourceManager.GetString("SaveFormCapGrid", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SaveFormCapPrint() As String
            Get
                Return ResourceManager.GetString("SaveFormCapPrint", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SaveFormDesignHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SaveFormDesignHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SaveFormDesignHS1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SaveFormDesignHS1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property saveHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("saveHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property SaveLayoutMenuTXT() As String
            Get
                Return ResourceManager.GetString("SaveLayoutMenuTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SaveLayoutToFileMenuTXT() As String
            Get
                Return ResourceManager.GetString("SaveLayoutToFileMenuTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SavingDocInFreeVersionLimitedWarning() As String
            Get
                Return ResourceManager.GetString("SavingDocInFreeVersionLimitedWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ScaduleDateBigerCurDateErr() As String
            Get
                Return ResourceManager.GetString("ScaduleDateBigerCurDateErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ScaduleDeleteWarningMsg() As String
            Get
                Return ResourceManager.GetString("ScaduleDeleteWarningMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ScaduleLoadErrMsg() As String
            Get
                Return ResourceManager.GetString("ScaduleLoadErrMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ScaduleNotFoundMsg() As String
            Get
                Return ResourceManager.GetString("ScaduleNotFoundMsg", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property scd() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("scd", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ScdNotViewTXT() As String
            Get
                Return ResourceManager.GetString("ScdNotViewTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ScriptLogSaved() As String
            Get
                Return ResourceManager.GetString("ScriptLogSaved", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SecureLevelStr() As String
            Get
                Return ResourceManager.GetString("SecureLevelStr", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property security() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("security", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property SecurityLevelItems() As String
            Get
                Return ResourceManager.GetString("SecurityLevelItems", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SelectAnotherDatabaseMsg() As String
            Get
                Return ResourceManager.GetString("SelectAnotherDatabaseMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SelectBtntxtGrid() As String
            Get
                Return ResourceManager.GetString("SelectBtntxtGrid", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SelectBtntxtPrint() As String
            Get
                Return ResourceManager.GetString("SelectBtntxtPrint", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SelectedAccountsForSMS() As String
            Get
                Return ResourceManager.GetString("SelectedAccountsForSMS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SelectedCheckInsForSMS() As String
            Get
                Return ResourceManager.GetString("SelectedCheckInsForSMS", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property selectedPersonBirthDay() As String
            Get
                Return ResourceManager.GetString("selectedPersonBirthDay", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SelectKind() As String
            Get
                Return ResourceManager.GetString("SelectKind", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SelectNamesFirst() As String
            Get
                Return ResourceManager.GetString("SelectNamesFirst", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SelectStyleName() As String
            Get
                Return ResourceManager.GetString("SelectStyleName", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SellInvoiceDocRowToString() As String
            Get
                Return ResourceManager.GetString("SellInvoiceDocRowToString", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SenderTXT() As String
            Get
                Return ResourceManager.GetString("SenderTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SendVerificationCodeMSG() As String
            Get
                Return ResourceManager.GetString("SendVerificationCodeMSG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SerialNoNotEntered() As String
            Get
                Return ResourceManager.GetString("SerialNoNotEntered", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ServerLockNotFound() As String
            Get
                Return ResourceManager.GetString("ServerLockNotFound", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ServerLockRongVersion() As String
            Get
                Return ResourceManager.GetString("ServerLockRongVersion", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SetDefaultPrintInfo() As String
            Get
                Return ResourceManager.GetString("SetDefaultPrintInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SetSalePrice() As String
            Get
                Return ResourceManager.GetString("SetSalePrice", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Setting_DateNotBetweenPeriodDate() As String
            Get
                Return ResourceManager.GetString("Setting_DateNotBetweenPeriodDate", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Setting_DeleteAllLogs() As String
            Get
                Return ResourceManager.GetString("Setting_DeleteAllLogs", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Setting_EndDateNotValidError() As String
            Get
                Return ResourceManager.GetString("Setting_EndDateNotValidError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Setting_StartDateNotValidError() As String
            Get
                Return ResourceManager.GetString("Setting_StartDateNotValidError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SettlementTXT() As String
            Get
                Return ResourceManager.GetString("SettlementTXT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property ShareDoc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ShareDoc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property ShipCommentTXT() As String
            Get
                Return ResourceManager.GetString("ShipCommentTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ShippingAddressTXT() As String
            Get
                Return ResourceManager.GetString("ShippingAddressTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property ShowCustomizationForm() As String
            Get
                Return ResourceManager.GetString("ShowCustomizationForm", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SingleUserLock() As String
            Get
                Return ResourceManager.GetString("SingleUserLock", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SMSComPortNotSelected() As String
            Get
                Return ResourceManager.GetString("SMSComPortNotSelected", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SMSConectionErr() As String
            Get
                Return ResourceManager.GetString("SMSConectionErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SMSLockUnActive() As String
            Get
                Return ResourceManager.GetString("SMSLockUnActive", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SMSSendingMsg() As String
            Get
                Return ResourceManager.GetString("SMSSendingMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareExpired() As String
            Get
                Return ResourceManager.GetString("SoftwareExpired", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareIsGoingToBeExpire() As String
            Get
                Return ResourceManager.GetString("SoftwareIsGoingToBeExpire", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareLock_ActivationMustBeDoneByServer() As String
            Get
                Return ResourceManager.GetString("SoftwareLock_ActivationMustBeDoneByServer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareLock_ErrorWhileSaveSotfwareLockInfo() As String
            Get
                Return ResourceManager.GetString("SoftwareLock_ErrorWhileSaveSotfwareLockInfo", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareLock_ExceptionError500() As String
            Get
                Return ResourceManager.GetString("SoftwareLock_ExceptionError500", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareLock_LockInfoNotFound() As String
            Get
                Return ResourceManager.GetString("SoftwareLock_LockInfoNotFound", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareLock_NetWorkError201() As String
            Get
                Return ResourceManager.GetString("SoftwareLock_NetWorkError201", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareLock_NetWorkError202() As String
            Get
                Return ResourceManager.GetString("SoftwareLock_NetWorkError202", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareLock_NetWorkError203() As String
            Get
                Return ResourceManager.GetString("SoftwareLock_NetWorkError203", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareLock_NotActiveYetMessage() As String
            Get
                Return ResourceManager.GetString("SoftwareLock_NotActiveYetMessage", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareLock_SendVerifyCodeSuccessFully() As String
            Get
                Return ResourceManager.GetString("SoftwareLock_SendVerifyCodeSuccessFully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareLock_TokenIsNotValid() As String
            Get
                Return ResourceManager.GetString("SoftwareLock_TokenIsNotValid", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareLock_UserNameIsWrong() As String
            Get
                Return ResourceManager.GetString("SoftwareLock_UserNameIsWrong", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareLock_UserNameNotInsert() As String
            Get
                Return ResourceManager.GetString("SoftwareLock_UserNameNotInsert", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SoftwareLock_UserNotHaveSoftwareLock() As String
            Get
                Return ResourceManager.GetString("SoftwareLock_UserNotHaveSoftwareLock", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SomeCheckEsterdadWarning() As String
            Get
                Return ResourceManager.GetString("SomeCheckEsterdadWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SomeCheckPassWarning() As String
            Get
                Return ResourceManager.GetString("SomeCheckPassWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SomeCheckPutInBankWarning() As String
            Get
                Return ResourceManager.GetString("SomeCheckPutInBankWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SomeCheckPutInCashWarning() As String
            Get
                Return ResourceManager.GetString("SomeCheckPutInCashWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SomeCheckUnPassWarning() As String
            Get
                Return ResourceManager.GetString("SomeCheckUnPassWarning", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SomeGhestUnPassWarning() As String
            Get
                Return ResourceManager.GetString("SomeGhestUnPassWarning", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Splash_Screen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Splash Screen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property Splash_Screen1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Splash Screen1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SplashScreenBack4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SplashScreenBack4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property SqlUpdateSuccessFinishedMsg() As String
            Get
                Return ResourceManager.GetString("SqlUpdateSuccessFinishedMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property StartSplashBetaVersionTXT() As String
            Get
                Return ResourceManager.GetString("StartSplashBetaVersionTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property StartSplashTestVersionTXT() As String
            Get
                Return ResourceManager.GetString("StartSplashTestVersionTXT", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property StopHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StopHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property SuccecfulAction() As String
            Get
                Return ResourceManager.GetString("SuccecfulAction", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SumRemainNegativetxt() As String
            Get
                Return ResourceManager.GetString("SumRemainNegativetxt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SumRemainPosetivetxt() As String
            Get
                Return ResourceManager.GetString("SumRemainPosetivetxt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SumRemainZerotxt() As String
            Get
                Return ResourceManager.GetString("SumRemainZerotxt", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property SuperAdminMode() As String
            Get
                Return ResourceManager.GetString("SuperAdminMode", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SwitchUser() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SwitchUser", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property SychronizeListHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SychronizeListHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property SystemDateDifferToToday() As String
            Get
                Return ResourceManager.GetString("SystemDateDifferToToday", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property TableHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TableHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TarazooBarcodeWrongFormat() As String
            Get
                Return ResourceManager.GetString("TarazooBarcodeWrongFormat", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_DeleteTaxInvoice_ErrorStatus() As String
            Get
                Return ResourceManager.GetString("Tax_DeleteTaxInvoice_ErrorStatus", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_DeleteTaxInvoice_Msg() As String
            Get
                Return ResourceManager.GetString("Tax_DeleteTaxInvoice_Msg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_InquiryConfirm_Msg() As String
            Get
                Return ResourceManager.GetString("Tax_InquiryConfirm_Msg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_InquiryError_Msg() As String
            Get
                Return ResourceManager.GetString("Tax_InquiryError_Msg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_InquiryPending_Msg() As String
            Get
                Return ResourceManager.GetString("Tax_InquiryPending_Msg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_Invoice_DuplicateSamePatternError() As String
            Get
                Return ResourceManager.GetString("Tax_Invoice_DuplicateSamePatternError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_InvoiceCancelationMustBeConfirmedPerviousType() As String
            Get
                Return ResourceManager.GetString("Tax_InvoiceCancelationMustBeConfirmedPerviousType", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_InvoiceCancelationMustHasAtleastOneRowConfirmed() As String
            Get
                Return ResourceManager.GetString("Tax_InvoiceCancelationMustHasAtleastOneRowConfirmed", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_InvoiceFromSaleNotMatchIssue() As String
            Get
                Return ResourceManager.GetString("Tax_InvoiceFromSaleNotMatchIssue", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_InvoiceInfo_Title() As String
            Get
                Return ResourceManager.GetString("Tax_InvoiceInfo_Title", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_IrTaxIdNotInsertErr() As String
            Get
                Return ResourceManager.GetString("Tax_IrTaxIdNotInsertErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_IrTaxIdNotValidErr() As String
            Get
                Return ResourceManager.GetString("Tax_IrTaxIdNotValidErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_IssueNotSelectedErr() As String
            Get
                Return ResourceManager.GetString("Tax_IssueNotSelectedErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_MemoryNotSelectedErr() As String
            Get
                Return ResourceManager.GetString("Tax_MemoryNotSelectedErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_PatternNotSelectedErr() As String
            Get
                Return ResourceManager.GetString("Tax_PatternNotSelectedErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_PreaperInvoiceHasError() As String
            Get
                Return ResourceManager.GetString("Tax_PreaperInvoiceHasError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_PreaperInvoiceMsg() As String
            Get
                Return ResourceManager.GetString("Tax_PreaperInvoiceMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_PreaperInvoiceSomeRowHasError() As String
            Get
                Return ResourceManager.GetString("Tax_PreaperInvoiceSomeRowHasError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_ReturnInvoiceAlarm() As String
            Get
                Return ResourceManager.GetString("Tax_ReturnInvoiceAlarm", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_SendInvoice_AllRowshasError() As String
            Get
                Return ResourceManager.GetString("Tax_SendInvoice_AllRowshasError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_SendInvoice_AllRowsSuccess() As String
            Get
                Return ResourceManager.GetString("Tax_SendInvoice_AllRowsSuccess", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_SendInvoice_CanNotConnectToServer() As String
            Get
                Return ResourceManager.GetString("Tax_SendInvoice_CanNotConnectToServer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_SendInvoice_ErrorWhileSaveReferencesId() As String
            Get
                Return ResourceManager.GetString("Tax_SendInvoice_ErrorWhileSaveReferencesId", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_SendInvoice_NotGetResponeFromServer() As String
            Get
                Return ResourceManager.GetString("Tax_SendInvoice_NotGetResponeFromServer", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_SendInvoice_SomeRowSuccessSomeRowError() As String
            Get
                Return ResourceManager.GetString("Tax_SendInvoice_SomeRowSuccessSomeRowError", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_SettlementAmountNotMachErr() As String
            Get
                Return ResourceManager.GetString("Tax_SettlementAmountNotMachErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_SettlementNotSelectedErr() As String
            Get
                Return ResourceManager.GetString("Tax_SettlementNotSelectedErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property Tax_TypeNotSelectedErr() As String
            Get
                Return ResourceManager.GetString("Tax_TypeNotSelectedErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TelephonePickUpMsg() As String
            Get
                Return ResourceManager.GetString("TelephonePickUpMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TempInventoryCheckForInvoiceErr() As String
            Get
                Return ResourceManager.GetString("TempInventoryCheckForInvoiceErr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TemplateDocBankCost() As String
            Get
                Return ResourceManager.GetString("TemplateDocBankCost", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TemplateDocBankHavaleh() As String
            Get
                Return ResourceManager.GetString("TemplateDocBankHavaleh", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TemplateDocBankPayCash() As String
            Get
                Return ResourceManager.GetString("TemplateDocBankPayCash", resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized System.Drawing.Bitmap.
        '''</summary>
        Friend ReadOnly Property TileWindowsHorizontallyHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TileWindowsHorizontallyHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        Friend ReadOnly Property TimeStr() As String
            Get
                Return ResourceManager.GetString("TimeStr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TodayStr() As String
            Get
                Return ResourceManager.GetString("TodayStr", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TotalCostInInvoiceMSG() As String
            Get
                Return ResourceManager.GetString("TotalCostInInvoiceMSG", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TotalItemsTXT() As String
            Get
                Return ResourceManager.GetString("TotalItemsTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TotalWeightTXT() As String
            Get
                Return ResourceManager.GetString("TotalWeightTXT", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TradingVersionMsg() As String
            Get
                Return ResourceManager.GetString("TradingVersionMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TransactionSaveSuccessfully() As String
            Get
                Return ResourceManager.GetString("TransactionSaveSuccessfully", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TransferDeleteWarningMsg() As String
            Get
                Return ResourceManager.GetString("TransferDeleteWarningMsg", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TransferInAccount() As String
            Get
                Return ResourceManager.GetString("TransferInAccount", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TransferInInvoiceDocRowToString() As String
            Get
                Return ResourceManager.GetString("TransferInInvoiceDocRowToString", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TransferNotFoundException() As String
            Get
                Return ResourceManager.GetString("TransferNotFoundException", resourceCulture)
            End Get
        End Property
        
        Friend ReadOnly Property TransferOutAccount() As String
            Get
                Return ResourceManager.GetString("TransferOutAccount", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
