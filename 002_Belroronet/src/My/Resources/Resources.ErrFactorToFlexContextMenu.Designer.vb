Option Strict On
Option Explicit On

Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property ErrFactorHasMultiGoodGroupswithvisitor() As String
            Get
                Return ResourceManager.GetString("ErrFactorHasMultiGoodGroupswithvisitor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrForCopySndFileBakup() As String
            Get
                Return ResourceManager.GetString("ErrForCopySndFileBakup", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrGroohentekhabnashode() As String
            Get
                Return ResourceManager.GetString("ErrGroohentekhabnashode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrGroohTarifNashodeh() As String
            Get
                Return ResourceManager.GetString("ErrGroohTarifNashodeh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrHazfGrooh() As String
            Get
                Return ResourceManager.GetString("ErrHazfGrooh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrHazfKarbar() As String
            Get
                Return ResourceManager.GetString("ErrHazfKarbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrInCreateUserMenus() As String
            Get
                Return ResourceManager.GetString("ErrInCreateUserMenus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrInCreateUserShortCuts() As String
            Get
                Return ResourceManager.GetString("ErrInCreateUserShortCuts", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrInSaveUserMenus() As String
            Get
                Return ResourceManager.GetString("ErrInSaveUserMenus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrInSaveUserShortCuts() As String
            Get
                Return ResourceManager.GetString("ErrInSaveUserShortCuts", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrLayoutIdNotFound() As String
            Get
                Return ResourceManager.GetString("ErrLayoutIdNotFound", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrMsg() As String
            Get
                Return ResourceManager.GetString("ErrMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrMsgDefaultConnectionStrCantRemove() As String
            Get
                Return ResourceManager.GetString("ErrMsgDefaultConnectionStrCantRemove", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrMSGNoAvailableConnection() As String
            Get
                Return ResourceManager.GetString("ErrMSGNoAvailableConnection", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrNamKarbar() As String
            Get
                Return ResourceManager.GetString("ErrNamKarbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrNamvaredNashodeh() As String
            Get
                Return ResourceManager.GetString("ErrNamvaredNashodeh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property errorIMG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("errorIMG", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ErrorInCalculateGhest() As String
            Get
                Return ResourceManager.GetString("ErrorInCalculateGhest", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrorInsideSaveColorsMSG() As String
            Get
                Return ResourceManager.GetString("ErrorInsideSaveColorsMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrorInsideSaveSizeMSG() As String
            Get
                Return ResourceManager.GetString("ErrorInsideSaveSizeMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrorMsgDuringUpdateTable() As String
            Get
                Return ResourceManager.GetString("ErrorMsgDuringUpdateTable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrorOnDeleteDocForLinkWarning() As String
            Get
                Return ResourceManager.GetString("ErrorOnDeleteDocForLinkWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrorOnDeleteDocMSG() As String
            Get
                Return ResourceManager.GetString("ErrorOnDeleteDocMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrorOnDeleteLinkedCheckMSG() As String
            Get
                Return ResourceManager.GetString("ErrorOnDeleteLinkedCheckMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrorOnEditDocMSG() As String
            Get
                Return ResourceManager.GetString("ErrorOnEditDocMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrSaveFaile() As String
            Get
                Return ResourceManager.GetString("ErrSaveFaile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrTilte() As String
            Get
                Return ResourceManager.GetString("ErrTilte", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrUserNotSelected() As String
            Get
                Return ResourceManager.GetString("ErrUserNotSelected", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ErrUserPeidaNashod() As String
            Get
                Return ResourceManager.GetString("ErrUserPeidaNashod", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_AccountingId() As String
            Get
                Return ResourceManager.GetString("eShop_AccountingId", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_AccountingType() As String
            Get
                Return ResourceManager.GetString("eShop_AccountingType", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_AccountType_1() As String
            Get
                Return ResourceManager.GetString("eShop_AccountType_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_AccountType_2() As String
            Get
                Return ResourceManager.GetString("eShop_AccountType_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_AccountType_3() As String
            Get
                Return ResourceManager.GetString("eShop_AccountType_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_AccountType_4() As String
            Get
                Return ResourceManager.GetString("eShop_AccountType_4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_AccountType_5() As String
            Get
                Return ResourceManager.GetString("eShop_AccountType_5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_AddressStringFormat() As String
            Get
                Return ResourceManager.GetString("eShop_AddressStringFormat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_CanNotGetTokenException() As String
            Get
                Return ResourceManager.GetString("eShop_CanNotGetTokenException", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_ChangeCustomerError() As String
            Get
                Return ResourceManager.GetString("eShop_ChangeCustomerError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_City() As String
            Get
                Return ResourceManager.GetString("eShop_City", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Email() As String
            Get
                Return ResourceManager.GetString("eShop_Email", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_FullName() As String
            Get
                Return ResourceManager.GetString("eShop_FullName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eshop_GoodGallery_DeleteAlarm() As String
            Get
                Return ResourceManager.GetString("eshop_GoodGallery_DeleteAlarm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eshop_GoodGallery_NotSelectItemAlarm() As String
            Get
                Return ResourceManager.GetString("eshop_GoodGallery_NotSelectItemAlarm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eshop_GoodGallery_UpdateAlarm() As String
            Get
                Return ResourceManager.GetString("eshop_GoodGallery_UpdateAlarm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Id() As String
            Get
                Return ResourceManager.GetString("eShop_Id", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_IdCode() As String
            Get
                Return ResourceManager.GetString("eShop_IdCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Image_Add() As String
            Get
                Return ResourceManager.GetString("eShop_Image_Add", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Image_DeleteAlarm() As String
            Get
                Return ResourceManager.GetString("eShop_Image_DeleteAlarm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Image_Edit() As String
            Get
                Return ResourceManager.GetString("eShop_Image_Edit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Image_Hor_Banner_Size() As String
            Get
                Return ResourceManager.GetString("eShop_Image_Hor_Banner_Size", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Image_InsertLinkUrl() As String
            Get
                Return ResourceManager.GetString("eShop_Image_InsertLinkUrl", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Image_InsertPageDynamicId() As String
            Get
                Return ResourceManager.GetString("eShop_Image_InsertPageDynamicId", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Image_Narrow_Banner_Size() As String
            Get
                Return ResourceManager.GetString("eShop_Image_Narrow_Banner_Size", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Image_SelectCategory() As String
            Get
                Return ResourceManager.GetString("eShop_Image_SelectCategory", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Image_SelectGood() As String
            Get
                Return ResourceManager.GetString("eShop_Image_SelectGood", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Image_Slider_Size() As String
            Get
                Return ResourceManager.GetString("eShop_Image_Slider_Size", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Image_Square_Size() As String
            Get
                Return ResourceManager.GetString("eShop_Image_Square_Size", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Image_Ver_Banner_Size() As String
            Get
                Return ResourceManager.GetString("eShop_Image_Ver_Banner_Size", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_InvalidPhoneNumberErr() As String
            Get
                Return ResourceManager.GetString("eShop_InvalidPhoneNumberErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_IsEmailVerify() As String
            Get
                Return ResourceManager.GetString("eShop_IsEmailVerify", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_IsIdCodeVerify() As String
            Get
                Return ResourceManager.GetString("eShop_IsIdCodeVerify", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_IsPhoneVerify() As String
            Get
                Return ResourceManager.GetString("eShop_IsPhoneVerify", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_IsSuspend() As String
            Get
                Return ResourceManager.GetString("eShop_IsSuspend", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_JustSelectOneRowErr() As String
            Get
                Return ResourceManager.GetString("eShop_JustSelectOneRowErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_NotSelectedRowErr() As String
            Get
                Return ResourceManager.GetString("eShop_NotSelectedRowErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_NovalidExceptionMessage() As String
            Get
                Return ResourceManager.GetString("eShop_NovalidExceptionMessage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_PathNotSelecte() As String
            Get
                Return ResourceManager.GetString("eShop_PathNotSelecte", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_phone() As String
            Get
                Return ResourceManager.GetString("eShop_phone", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_PriceLevel() As String
            Get
                Return ResourceManager.GetString("eShop_PriceLevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Province() As String
            Get
                Return ResourceManager.GetString("eShop_Province", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Remain() As String
            Get
                Return ResourceManager.GetString("eShop_Remain", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_ReSendDataAlarm() As String
            Get
                Return ResourceManager.GetString("eShop_ReSendDataAlarm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Role() As String
            Get
                Return ResourceManager.GetString("eShop_Role", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_RoleId() As String
            Get
                Return ResourceManager.GetString("eShop_RoleId", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Slider_ActiveSuccessfully() As String
            Get
                Return ResourceManager.GetString("eShop_Slider_ActiveSuccessfully", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Slider_DeActiveSuccessfully() As String
            Get
                Return ResourceManager.GetString("eShop_Slider_DeActiveSuccessfully", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Slider_DeleteAlarm() As String
            Get
                Return ResourceManager.GetString("eShop_Slider_DeleteAlarm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Slider_NotInsertImage() As String
            Get
                Return ResourceManager.GetString("eShop_Slider_NotInsertImage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_Slider_NotInsertTitle() As String
            Get
                Return ResourceManager.GetString("eShop_Slider_NotInsertTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eshop_SomeErrorlAndSaveToLog() As String
            Get
                Return ResourceManager.GetString("eshop_SomeErrorlAndSaveToLog", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_SomeRowHasError() As String
            Get
                Return ResourceManager.GetString("eShop_SomeRowHasError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_SuspendMessage() As String
            Get
                Return ResourceManager.GetString("eShop_SuspendMessage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_SuspendUserMessageTest() As String
            Get
                Return ResourceManager.GetString("eShop_SuspendUserMessageTest", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_TaxCode() As String
            Get
                Return ResourceManager.GetString("eShop_TaxCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_TemporaryGroup_AddDuplicateGoodError() As String
            Get
                Return ResourceManager.GetString("eShop_TemporaryGroup_AddDuplicateGoodError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_TemporaryGroup_DeleteAlarm() As String
            Get
                Return ResourceManager.GetString("eShop_TemporaryGroup_DeleteAlarm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_ThisPersonNotRegisterErr() As String
            Get
                Return ResourceManager.GetString("eShop_ThisPersonNotRegisterErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_thisPserosnRegisterdBegore() As String
            Get
                Return ResourceManager.GetString("eShop_thisPserosnRegisterdBegore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_UserIsActiveAlreadyMsg() As String
            Get
                Return ResourceManager.GetString("eShop_UserIsActiveAlreadyMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_UserIsSuspendAlreadyMsg() As String
            Get
                Return ResourceManager.GetString("eShop_UserIsSuspendAlreadyMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_UserNameNotInsert() As String
            Get
                Return ResourceManager.GetString("eShop_UserNameNotInsert", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property eShop_UserNotFoundErr() As String
            Get
                Return ResourceManager.GetString("eShop_UserNotFoundErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EXCCreateBody() As String
            Get
                Return ResourceManager.GetString("EXCCreateBody", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EXCCreateCost() As String
            Get
                Return ResourceManager.GetString("EXCCreateCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EXCCreateInventoryBody() As String
            Get
                Return ResourceManager.GetString("EXCCreateInventoryBody", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EXCDeleteOldBody() As String
            Get
                Return ResourceManager.GetString("EXCDeleteOldBody", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EXCDeleteOldCost() As String
            Get
                Return ResourceManager.GetString("EXCDeleteOldCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EXCDeleteOldPricingBody() As String
            Get
                Return ResourceManager.GetString("EXCDeleteOldPricingBody", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EXCDistributionMakeHeader() As String
            Get
                Return ResourceManager.GetString("EXCDistributionMakeHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property excel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("excel", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property EXCMakeHeader() As String
            Get
                Return ResourceManager.GetString("EXCMakeHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EXCPricingMakeHeader() As String
            Get
                Return ResourceManager.GetString("EXCPricingMakeHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exel_Alarm_FirstRow() As String
            Get
                Return ResourceManager.GetString("Exel_Alarm_FirstRow", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exel_Alarm_Order() As String
            Get
                Return ResourceManager.GetString("Exel_Alarm_Order", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exel_NotSuccessRow_Msg() As String
            Get
                Return ResourceManager.GetString("Exel_NotSuccessRow_Msg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exel_PersonAmount_Col_A() As String
            Get
                Return ResourceManager.GetString("Exel_PersonAmount_Col_A", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exel_PersonAmount_Col_A_2() As String
            Get
                Return ResourceManager.GetString("Exel_PersonAmount_Col_A_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exel_PersonAmount_Col_B() As String
            Get
                Return ResourceManager.GetString("Exel_PersonAmount_Col_B", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exel_PersonAmount_FormTitle() As String
            Get
                Return ResourceManager.GetString("Exel_PersonAmount_FormTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exel_PersonAmount_Message() As String
            Get
                Return ResourceManager.GetString("Exel_PersonAmount_Message", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exel_PersonAmount_Type_1() As String
            Get
                Return ResourceManager.GetString("Exel_PersonAmount_Type_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exel_PersonAmount_Type_2() As String
            Get
                Return ResourceManager.GetString("Exel_PersonAmount_Type_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Exel_SuccessRow_Msg() As String
            Get
                Return ResourceManager.GetString("Exel_SuccessRow_Msg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExitConfirmMsg() As String
            Get
                Return ResourceManager.GetString("ExitConfirmMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpireCounterMSG() As String
            Get
                Return ResourceManager.GetString("ExpireCounterMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpireDateNotEntered() As String
            Get
                Return ResourceManager.GetString("ExpireDateNotEntered", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExpireMsg() As String
            Get
                Return ResourceManager.GetString("ExpireMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property EXPNoRowAffected() As String
            Get
                Return ResourceManager.GetString("EXPNoRowAffected", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ExportGrid() As String
            Get
                Return ResourceManager.GetString("ExportGrid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FactorLogoTitle() As String
            Get
                Return ResourceManager.GetString("FactorLogoTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FactorNotSaveYet() As String
            Get
                Return ResourceManager.GetString("FactorNotSaveYet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FactorSavedBefor() As String
            Get
                Return ResourceManager.GetString("FactorSavedBefor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FailedAction() As String
            Get
                Return ResourceManager.GetString("FailedAction", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FaxHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FaxHS", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FCapFroosh() As String
            Get
                Return ResourceManager.GetString("FCapFroosh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FCapKharid() As String
            Get
                Return ResourceManager.GetString("FCapKharid", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FCapMarjooAz() As String
            Get
                Return ResourceManager.GetString("FCapMarjooAz", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FCapMarjooBe() As String
            Get
                Return ResourceManager.GetString("FCapMarjooBe", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property fffff() As String
            Get
                Return ResourceManager.GetString("fffff", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileNotFound() As String
            Get
                Return ResourceManager.GetString("FileNotFound", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FileNotSelected() As String
            Get
                Return ResourceManager.GetString("FileNotSelected", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FiLessThanKharidError() As String
            Get
                Return ResourceManager.GetString("FiLessThanKharidError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FilterDateInterval() As String
            Get
                Return ResourceManager.GetString("FilterDateInterval", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FilterDeleteWarningMsg() As String
            Get
                Return ResourceManager.GetString("FilterDeleteWarningMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FilterNameRequestMsg() As String
            Get
                Return ResourceManager.GetString("FilterNameRequestMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FilterNotAvailbaleWarning() As String
            Get
                Return ResourceManager.GetString("FilterNotAvailbaleWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_AccountRemainIsNotError() As String
            Get
                Return ResourceManager.GetString("FinancialYear_AccountRemainIsNotError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_BenefitError() As String
            Get
                Return ResourceManager.GetString("FinancialYear_BenefitError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_BenefitText() As String
            Get
                Return ResourceManager.GetString("FinancialYear_BenefitText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_CreateBackUpError() As String
            Get
                Return ResourceManager.GetString("FinancialYear_CreateBackUpError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_DeleteDocKindAndLastYearError() As String
            Get
                Return ResourceManager.GetString("FinancialYear_DeleteDocKindAndLastYearError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_EndDateNotSetError() As String
            Get
                Return ResourceManager.GetString("FinancialYear_EndDateNotSetError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_EndDocDetailComment() As String
            Get
                Return ResourceManager.GetString("FinancialYear_EndDocDetailComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_EndDocHeaderComment() As String
            Get
                Return ResourceManager.GetString("FinancialYear_EndDocHeaderComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_ErrorWhileGettingInfo() As String
            Get
                Return ResourceManager.GetString("FinancialYear_ErrorWhileGettingInfo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_GoodRemainCanNotMinesError() As String
            Get
                Return ResourceManager.GetString("FinancialYear_GoodRemainCanNotMinesError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_IsClientError() As String
            Get
                Return ResourceManager.GetString("FinancialYear_IsClientError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_IsNotActiveError() As String
            Get
                Return ResourceManager.GetString("FinancialYear_IsNotActiveError", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_LastDateComment() As String
            Get
                Return ResourceManager.GetString("FinancialYear_LastDateComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_LossTest() As String
            Get
                Return ResourceManager.GetString("FinancialYear_LossTest", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_NotValidAmountBenefit() As String
            Get
                Return ResourceManager.GetString("FinancialYear_NotValidAmountBenefit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_NotValidPercentBenefit() As String
            Get
                Return ResourceManager.GetString("FinancialYear_NotValidPercentBenefit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_NotValidStartAndEndDate() As String
            Get
                Return ResourceManager.GetString("FinancialYear_NotValidStartAndEndDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_OpeninDetailComment() As String
            Get
                Return ResourceManager.GetString("FinancialYear_OpeninDetailComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FinancialYear_SuccessfulCloseFiscalYear() As String
            Get
                Return ResourceManager.GetString("FinancialYear_SuccessfulCloseFiscalYear", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuAccountList() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuAccountList", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuArchiveMenu() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuArchiveMenu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuBankAccountList() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuBankAccountList", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuBankAccountProperty() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuBankAccountProperty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuCashAccountList() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuCashAccountList", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuCheckAccountList() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuCheckAccountList", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuCheckChange() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuCheckChange", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuCheckInNoMoney() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuCheckInNoMoney", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuCheckInNoMoneyAndReturn() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuCheckInNoMoneyAndReturn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuCheckInOutViewLink() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuCheckInOutViewLink", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuCheckInUpdatePassDate() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuCheckInUpdatePassDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuCheckKharj() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuCheckKharj", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuCheckPrint() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuCheckPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuCheckPrintComplete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuCheckPrintComplete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuCheckProperty() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuCheckProperty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuCheckViewLink() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuCheckViewLink", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuDistributionChange() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuDistributionChange", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuDistributionDelete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuDistributionDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuDistributionPrint() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuDistributionPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuDistributionPrintComplete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuDistributionPrintComplete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuDistributionView() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuDistributionView", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuDocDelete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuDocDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuDocDetailView() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuDocDetailView", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuDocEdit() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuDocEdit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuDocPrint() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuDocPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuDocPrintComplete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuDocPrintComplete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuDocView() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuDocView", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuFactorChange() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuFactorChange", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuFactorDelete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuFactorDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuFactorGhatee() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuFactorGhatee", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuFactorPrint() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuFactorPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuFactorPrintComplete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuFactorPrintComplete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuFactorsAccountList() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuFactorsAccountList", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuFactorStatusChange() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuFactorStatusChange", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuFactorView() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuFactorView", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuGhestAccountList() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuGhestAccountList", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuGhestDarKharej() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuGhestDarKharej", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuGhestInOutViewLink() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuGhestInOutViewLink", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuGhestKharj() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuGhestKharj", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuGhestNashodKharj() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuGhestNashodKharj", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuGhestPro() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuGhestPro", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
