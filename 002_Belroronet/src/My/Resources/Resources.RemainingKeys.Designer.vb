Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property ActivateBtnTxt() As String
            Get
                Return ResourceManager.GetString("ActivateBtnTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ActivationMessageTxt() As String
            Get
                Return ResourceManager.GetString("ActivationMessageTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CloseTxt() As String
            Get
                Return ResourceManager.GetString("CloseTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrencyExchange() As String
            Get
                Return ResourceManager.GetString("CurrencyExchange", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CurrentUserTxt() As String
            Get
                Return ResourceManager.GetString("CurrentUserTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DataLog_GoodCode() As String
            Get
                Return ResourceManager.GetString("DataLog_GoodCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DataLog_GoodName() As String
            Get
                Return ResourceManager.GetString("DataLog_GoodName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DataLog_GoodUnitRate() As String
            Get
                Return ResourceManager.GetString("DataLog_GoodUnitRate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DataLog_UserLogin() As String
            Get
                Return ResourceManager.GetString("DataLog_UserLogin", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DataLogSource_Good() As String
            Get
                Return ResourceManager.GetString("DataLogSource_Good", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DataLogSource_User() As String
            Get
                Return ResourceManager.GetString("DataLogSource_User", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DataSavedSuccessfully() As String
            Get
                Return ResourceManager.GetString("DataSavedSuccessfully", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DataverDifferFromProgVerWarning() As String
            Get
                Return ResourceManager.GetString("DataverDifferFromProgVerWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DateExpireNotEntered() As String
            Get
                Return ResourceManager.GetString("DateExpireNotEntered", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DateIntervalStr() As String
            Get
                Return ResourceManager.GetString("DateIntervalStr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DBDateDifferToToday() As String
            Get
                Return ResourceManager.GetString("DBDateDifferToToday", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DefaultAccount_NotSelectedError() As String
            Get
                Return ResourceManager.GetString("DefaultAccount_NotSelectedError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DefaultAccount_SureToSave() As String
            Get
                Return ResourceManager.GetString("DefaultAccount_SureToSave", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DefaultGridLayoutNotFound() As String
            Get
                Return ResourceManager.GetString("DefaultGridLayoutNotFound", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DefaultMsgboxTitle() As String
            Get
                Return ResourceManager.GetString("DefaultMsgboxTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DefaultTitle() As String
            Get
                Return ResourceManager.GetString("DefaultTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleletAndEditScaduleErr() As String
            Get
                Return ResourceManager.GetString("DeleletAndEditScaduleErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteAllRowsConfirmMsg() As String
            Get
                Return ResourceManager.GetString("DeleteAllRowsConfirmMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteChartLayoutAsk() As String
            Get
                Return ResourceManager.GetString("DeleteChartLayoutAsk", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteContactInfo() As String
            Get
                Return ResourceManager.GetString("DeleteContactInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteDocMoreeThan2rowsMsg() As String
            Get
                Return ResourceManager.GetString("DeleteDocMoreeThan2rowsMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteDocMsg() As String
            Get
                Return ResourceManager.GetString("DeleteDocMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteDocSecurityLevelMsg() As String
            Get
                Return ResourceManager.GetString("DeleteDocSecurityLevelMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteFormLayoutMsg() As String
            Get
                Return ResourceManager.GetString("DeleteFormLayoutMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteGoodWarning() As String
            Get
                Return ResourceManager.GetString("DeleteGoodWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteGPSTrakingAlarm() As String
            Get
                Return ResourceManager.GetString("DeleteGPSTrakingAlarm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteHS1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DeleteHS1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DeleteInvoiceHasDistributionListErr() As String
            Get
                Return ResourceManager.GetString("DeleteInvoiceHasDistributionListErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteInvoiceHasInventoryErr() As String
            Get
                Return ResourceManager.GetString("DeleteInvoiceHasInventoryErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteMSG() As String
            Get
                Return ResourceManager.GetString("DeleteMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteThisAccount() As String
            Get
                Return ResourceManager.GetString("DeleteThisAccount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DeleteVisitorScaduleMSG() As String
            Get
                Return ResourceManager.GetString("DeleteVisitorScaduleMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DetailGridViewLayoutCtrlText() As String
            Get
                Return ResourceManager.GetString("DetailGridViewLayoutCtrlText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscountFeeNotValidErr() As String
            Get
                Return ResourceManager.GetString("DiscountFeeNotValidErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscountPer1NotValidErr() As String
            Get
                Return ResourceManager.GetString("DiscountPer1NotValidErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DiscountPer2NotValidErr() As String
            Get
                Return ResourceManager.GetString("DiscountPer2NotValidErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Distribution() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Distribution", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DistributionDeleteWarningMsg() As String
            Get
                Return ResourceManager.GetString("DistributionDeleteWarningMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DistributionNotFoundException() As String
            Get
                Return ResourceManager.GetString("DistributionNotFoundException", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DistributionSaveMsg() As String
            Get
                Return ResourceManager.GetString("DistributionSaveMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DistributionToStringFormat() As String
            Get
                Return ResourceManager.GetString("DistributionToStringFormat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocChangedwithAnotherUser() As String
            Get
                Return ResourceManager.GetString("DocChangedwithAnotherUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocCountForCombine() As String
            Get
                Return ResourceManager.GetString("DocCountForCombine", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocFormCreateCaption() As String
            Get
                Return ResourceManager.GetString("DocFormCreateCaption", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocFormEditCaption() As String
            Get
                Return ResourceManager.GetString("DocFormEditCaption", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocFormViewCaption() As String
            Get
                Return ResourceManager.GetString("DocFormViewCaption", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocHasNoRowException() As String
            Get
                Return ResourceManager.GetString("DocHasNoRowException", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocHasNotRowsErr() As String
            Get
                Return ResourceManager.GetString("DocHasNotRowsErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocIsDeleted() As String
            Get
                Return ResourceManager.GetString("DocIsDeleted", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocIsEdited() As String
            Get
                Return ResourceManager.GetString("DocIsEdited", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocIsNotValidForUserDefine() As String
            Get
                Return ResourceManager.GetString("DocIsNotValidForUserDefine", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocIsSaved() As String
            Get
                Return ResourceManager.GetString("DocIsSaved", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocMenuTextAccountDetail() As String
            Get
                Return ResourceManager.GetString("DocMenuTextAccountDetail", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocNotFoundException() As String
            Get
                Return ResourceManager.GetString("DocNotFoundException", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocRemainNotZeroErr() As String
            Get
                Return ResourceManager.GetString("DocRemainNotZeroErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocRemainNotZeroException() As String
            Get
                Return ResourceManager.GetString("DocRemainNotZeroException", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocRowRelationToOhterDocErr() As String
            Get
                Return ResourceManager.GetString("DocRowRelationToOhterDocErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocSMSdefaultTxt() As String
            Get
                Return ResourceManager.GetString("DocSMSdefaultTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DocToStringFormat() As String
            Get
                Return ResourceManager.GetString("DocToStringFormat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Document_InvoiceAndDocDiscountAmountNotMachErr() As String
            Get
                Return ResourceManager.GetString("Document_InvoiceAndDocDiscountAmountNotMachErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DoneDate() As String
            Get
                Return ResourceManager.GetString("DoneDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DshBankRemainTXT() As String
            Get
                Return ResourceManager.GetString("DshBankRemainTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DshBebtorPersonTXT() As String
            Get
                Return ResourceManager.GetString("DshBebtorPersonTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DshChartReturnSaleMonthTXT() As String
            Get
                Return ResourceManager.GetString("DshChartReturnSaleMonthTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DshChartSaleMonthTXT() As String
            Get
                Return ResourceManager.GetString("DshChartSaleMonthTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DshCostMonthTXT() As String
            Get
                Return ResourceManager.GetString("DshCostMonthTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DshCreditPersonTXT() As String
            Get
                Return ResourceManager.GetString("DshCreditPersonTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DshLockHIDTXT() As String
            Get
                Return ResourceManager.GetString("DshLockHIDTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DshSaleMonthTXT() As String
            Get
                Return ResourceManager.GetString("DshSaleMonthTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DshStockRemainTXT() As String
            Get
                Return ResourceManager.GetString("DshStockRemainTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DublicateBarCode() As String
            Get
                Return ResourceManager.GetString("DublicateBarCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DuplicateBankRowMsg() As String
            Get
                Return ResourceManager.GetString("DuplicateBankRowMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DuplicateCheckMsg() As String
            Get
                Return ResourceManager.GetString("DuplicateCheckMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DuplicateFactorError() As String
            Get
                Return ResourceManager.GetString("DuplicateFactorError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property DuplicateGoodInFactorError() As String
            Get
                Return ResourceManager.GetString("DuplicateGoodInFactorError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property e50204() As String
            Get
                Return ResourceManager.GetString("e50204", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property e50401() As String
            Get
                Return ResourceManager.GetString("e50401", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property e50603() As String
            Get
                Return ResourceManager.GetString("e50603", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property e50606() As String
            Get
                Return ResourceManager.GetString("e50606", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property e50609() As String
            Get
                Return ResourceManager.GetString("e50609", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EditedLayoutNameMsg() As String
            Get
                Return ResourceManager.GetString("EditedLayoutNameMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EditInformationHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("EditInformationHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EditKalaCapAnbar() As String
            Get
                Return ResourceManager.GetString("EditKalaCapAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EditNewLayoutDashboardMSG() As String
            Get
                Return ResourceManager.GetString("EditNewLayoutDashboardMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EditPersonCap() As String
            Get
                Return ResourceManager.GetString("EditPersonCap", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EmergencyGroup() As String
            Get
                Return ResourceManager.GetString("EmergencyGroup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EmergencyMode() As String
            Get
                Return ResourceManager.GetString("EmergencyMode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EmergencyUser() As String
            Get
                Return ResourceManager.GetString("EmergencyUser", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EndDateSmallThanStarDateErr() As String
            Get
                Return ResourceManager.GetString("EndDateSmallThanStarDateErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Err50603() As String
            Get
                Return ResourceManager.GetString("Err50603", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Err50611() As String
            Get
                Return ResourceManager.GetString("Err50611", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrCodeNotFound() As String
            Get
                Return ResourceManager.GetString("ErrCodeNotFound", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrConfirmPassWord() As String
            Get
                Return ResourceManager.GetString("ErrConfirmPassWord", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrContactNotFound() As String
            Get
                Return ResourceManager.GetString("ErrContactNotFound", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrEnterNameFirst() As String
            Get
                Return ResourceManager.GetString("ErrEnterNameFirst", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransferOutInvoiceDocRowToString() As String
            Get
                Return ResourceManager.GetString("TransferOutInvoiceDocRowToString", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransferSaveMsg() As String
            Get
                Return ResourceManager.GetString("TransferSaveMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransferWarehouseBeforeWarehousecountingEditErr() As String
            Get
                Return ResourceManager.GetString("TransferWarehouseBeforeWarehousecountingEditErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TransferWareHouseNotSaveErr() As String
            Get
                Return ResourceManager.GetString("TransferWareHouseNotSaveErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property trust() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("trust", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property UnhandledException() As String
            Get
                Return ResourceManager.GetString("UnhandledException", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UnitAndUnitRateNotMachedErr() As String
            Get
                Return ResourceManager.GetString("UnitAndUnitRateNotMachedErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UnitRateChangeErr() As String
            Get
                Return ResourceManager.GetString("UnitRateChangeErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UnitRateMustBeOverZero() As String
            Get
                Return ResourceManager.GetString("UnitRateMustBeOverZero", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property unlock() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("unlock", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property UpAccountListFormCaption() As String
            Get
                Return ResourceManager.GetString("UpAccountListFormCaption", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpdareVisitorLocationTxt() As String
            Get
                Return ResourceManager.GetString("UpdareVisitorLocationTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpdatePersonLocationTxt() As String
            Get
                Return ResourceManager.GetString("UpdatePersonLocationTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpdatePersonSuccesfulTxt() As String
            Get
                Return ResourceManager.GetString("UpdatePersonSuccesfulTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpdatePersonTxt() As String
            Get
                Return ResourceManager.GetString("UpdatePersonTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpdateStockSuccesfulTxt() As String
            Get
                Return ResourceManager.GetString("UpdateStockSuccesfulTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UpdateStockTxt() As String
            Get
                Return ResourceManager.GetString("UpdateStockTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property user() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("user", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property UserMobileNoErr() As String
            Get
                Return ResourceManager.GetString("UserMobileNoErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UserOrPasswordNotValid() As String
            Get
                Return ResourceManager.GetString("UserOrPasswordNotValid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property UserPriceLimitedErrMsg() As String
            Get
                Return ResourceManager.GetString("UserPriceLimitedErrMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ValidateInvoiceCostErr() As String
            Get
                Return ResourceManager.GetString("ValidateInvoiceCostErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property VisitorAutoDocComment() As String
            Get
                Return ResourceManager.GetString("VisitorAutoDocComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property VisitorCostAutoDocComment() As String
            Get
                Return ResourceManager.GetString("VisitorCostAutoDocComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WarehouseCounting_NotFoundGoodByZeroRemainUnitlDateMsg() As String
            Get
                Return ResourceManager.GetString("WarehouseCounting_NotFoundGoodByZeroRemainUnitlDateMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WarehouseCounting_Tostring() As String
            Get
                Return ResourceManager.GetString("WarehouseCounting_Tostring", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WarehouseCountingDeleteBeforeDateErr() As String
            Get
                Return ResourceManager.GetString("WarehouseCountingDeleteBeforeDateErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WarehouseCountingDeleteWarningMsg() As String
            Get
                Return ResourceManager.GetString("WarehouseCountingDeleteWarningMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WarehouseCountingDeletewithDocMsg() As String
            Get
                Return ResourceManager.GetString("WarehouseCountingDeletewithDocMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WarehouseCountingEditBeforeDateErr() As String
            Get
                Return ResourceManager.GetString("WarehouseCountingEditBeforeDateErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property WellComeNote() As String
            Get
                Return ResourceManager.GetString("WellComeNote", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Yes() As String
            Get
                Return ResourceManager.GetString("Yes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ZoneNotSelectedErr() As String
            Get
                Return ResourceManager.GetString("ZoneNotSelectedErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ZonePolygonPointNotValidErr() As String
            Get
                Return ResourceManager.GetString("ZonePolygonPointNotValidErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ZoomTXT() As String
            Get
                Return ResourceManager.GetString("ZoomTXT", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
