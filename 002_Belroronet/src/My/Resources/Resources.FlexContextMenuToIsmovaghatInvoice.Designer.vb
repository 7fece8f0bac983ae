Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property FlexContextMenuGhestProperty() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuGhestProperty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuGhestViewLink() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuGhestViewLink", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuInventoryInChange() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuInventoryInChange", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuInventoryInDelete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuInventoryInDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuInventoryInPrint() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuInventoryInPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuInventoryInPrintComplete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuInventoryInPrintComplete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuInventoryInView() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuInventoryInView", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuInventoryOutChange() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuInventoryOutChange", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuInventoryOutDelete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuInventoryOutDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuInventoryOutPrint() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuInventoryOutPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuInventoryOutPrintComplete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuInventoryOutPrintComplete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuInventoryOutView() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuInventoryOutView", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuMainListMenu() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuMainListMenu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuPassDarKharej() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuPassDarKharej", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuPassNashodKharj() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuPassNashodKharj", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuPersonAccountList() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuPersonAccountList", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuPersonAccountProperty() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuPersonAccountProperty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuPricingChange() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuPricingChange", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuPricingDelete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuPricingDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuPricingPrint() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuPricingPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuPricingPrintComplete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuPricingPrintComplete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuPricingView() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuPricingView", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuReturnToOwner() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuReturnToOwner", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuReturnUnReject() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuReturnUnReject", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuTransferChange() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuTransferChange", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuTransferDelete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuTransferDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuTransferPrint() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuTransferPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuTransferPrintComplete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuTransferPrintComplete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuTransferView() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuTransferView", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuWarehouseCountingChange() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuWarehouseCountingChange", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuWarehouseCountingDelete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuWarehouseCountingDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuWarehouseCountingPrint() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuWarehouseCountingPrint", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuWarehouseCountingPrintComplete() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuWarehouseCountingPrintComplete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FlexContextMenuWarehouseCountingView() As String
            Get
                Return ResourceManager.GetString("FlexContextMenuWarehouseCountingView", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FollowDate() As String
            Get
                Return ResourceManager.GetString("FollowDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FollowDateTXT() As String
            Get
                Return ResourceManager.GetString("FollowDateTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormAllDocDetailTitle() As String
            Get
                Return ResourceManager.GetString("FormAllDocDetailTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FormRunHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FormRunHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property FreeSMSDefaultText() As String
            Get
                Return ResourceManager.GetString("FreeSMSDefaultText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromBuyAccountTitle() As String
            Get
                Return ResourceManager.GetString("FromBuyAccountTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromBuyInvoiceDocRowToString() As String
            Get
                Return ResourceManager.GetString("FromBuyInvoiceDocRowToString", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromSellAccountTitle() As String
            Get
                Return ResourceManager.GetString("FromSellAccountTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FromSellInvoiceDocRowToString() As String
            Get
                Return ResourceManager.GetString("FromSellInvoiceDocRowToString", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FullFeatureRequesErrorCode101() As String
            Get
                Return ResourceManager.GetString("FullFeatureRequesErrorCode101", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FullFeatureRequesErrorCode102() As String
            Get
                Return ResourceManager.GetString("FullFeatureRequesErrorCode102", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FullFeatureRequesErrorCode103() As String
            Get
                Return ResourceManager.GetString("FullFeatureRequesErrorCode103", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FullFeatureRequesErrorCode104() As String
            Get
                Return ResourceManager.GetString("FullFeatureRequesErrorCode104", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FullFeatureRequesErrorCode105() As String
            Get
                Return ResourceManager.GetString("FullFeatureRequesErrorCode105", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property FullFeatureRequesErrorCode110() As String
            Get
                Return ResourceManager.GetString("FullFeatureRequesErrorCode110", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GetDateMsg() As String
            Get
                Return ResourceManager.GetString("GetDateMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GetDocDetailCodeMsg() As String
            Get
                Return ResourceManager.GetString("GetDocDetailCodeMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GetDocumentCode() As String
            Get
                Return ResourceManager.GetString("GetDocumentCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GetInvoiceCode() As String
            Get
                Return ResourceManager.GetString("GetInvoiceCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GetInvoiceDiscountAmountMsg() As String
            Get
                Return ResourceManager.GetString("GetInvoiceDiscountAmountMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GetInvoiceNoMsg() As String
            Get
                Return ResourceManager.GetString("GetInvoiceNoMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GetPricingCode() As String
            Get
                Return ResourceManager.GetString("GetPricingCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GetValueForDesiredGridCol() As String
            Get
                Return ResourceManager.GetString("GetValueForDesiredGridCol", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestBenefitAccountTitle() As String
            Get
                Return ResourceManager.GetString("GhestBenefitAccountTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInAccountDetail() As String
            Get
                Return ResourceManager.GetString("GhestInAccountDetail", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInAccountTitle() As String
            Get
                Return ResourceManager.GetString("GhestInAccountTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInAutoComment() As String
            Get
                Return ResourceManager.GetString("GhestInAutoComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInFor_n_ScaduleMSG1() As String
            Get
                Return ResourceManager.GetString("GhestInFor_n_ScaduleMSG1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInForTodayScaduleMSG1() As String
            Get
                Return ResourceManager.GetString("GhestInForTodayScaduleMSG1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInOutAutoComment() As String
            Get
                Return ResourceManager.GetString("GhestInOutAutoComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInOutToString() As String
            Get
                Return ResourceManager.GetString("GhestInOutToString", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInPropertyViewAmmount() As String
            Get
                Return ResourceManager.GetString("GhestInPropertyViewAmmount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInPropertyViewComment() As String
            Get
                Return ResourceManager.GetString("GhestInPropertyViewComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInPropertyViewDate() As String
            Get
                Return ResourceManager.GetString("GhestInPropertyViewDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInPropertyViewFrom() As String
            Get
                Return ResourceManager.GetString("GhestInPropertyViewFrom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInPropertyViewFromDetailCode() As String
            Get
                Return ResourceManager.GetString("GhestInPropertyViewFromDetailCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInPropertyViewFromSndDoc() As String
            Get
                Return ResourceManager.GetString("GhestInPropertyViewFromSndDoc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInPropertyViewGhestComment() As String
            Get
                Return ResourceManager.GetString("GhestInPropertyViewGhestComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInPropertyViewLinkTo() As String
            Get
                Return ResourceManager.GetString("GhestInPropertyViewLinkTo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInPropertyViewSerial() As String
            Get
                Return ResourceManager.GetString("GhestInPropertyViewSerial", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestinSMSdefaultTxt() As String
            Get
                Return ResourceManager.GetString("GhestinSMSdefaultTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestInTostring() As String
            Get
                Return ResourceManager.GetString("GhestInTostring", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestNotFoundException() As String
            Get
                Return ResourceManager.GetString("GhestNotFoundException", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GhestSMSProblem() As String
            Get
                Return ResourceManager.GetString("GhestSMSProblem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GoodCardTxt() As String
            Get
                Return ResourceManager.GetString("GoodCardTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GoodCodeInputMsg() As String
            Get
                Return ResourceManager.GetString("GoodCodeInputMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GoodCreateSuccessful() As String
            Get
                Return ResourceManager.GetString("GoodCreateSuccessful", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GoodFirstUnitChangeMsg() As String
            Get
                Return ResourceManager.GetString("GoodFirstUnitChangeMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GoodFormat() As String
            Get
                Return ResourceManager.GetString("GoodFormat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GoodGroupFormCaption() As String
            Get
                Return ResourceManager.GetString("GoodGroupFormCaption", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GoodIsAlreadyExist() As String
            Get
                Return ResourceManager.GetString("GoodIsAlreadyExist", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GoodNotFoundException() As String
            Get
                Return ResourceManager.GetString("GoodNotFoundException", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GoodNotReturnErr() As String
            Get
                Return ResourceManager.GetString("GoodNotReturnErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GoodSecondUnitChangeMsg() As String
            Get
                Return ResourceManager.GetString("GoodSecondUnitChangeMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GpsGetSuccessErr() As String
            Get
                Return ResourceManager.GetString("GpsGetSuccessErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GPSNotExsistInServerErr() As String
            Get
                Return ResourceManager.GetString("GPSNotExsistInServerErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GPSStayTxt() As String
            Get
                Return ResourceManager.GetString("GPSStayTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GridLayoutChangeToNewLayoutIdMsg() As String
            Get
                Return ResourceManager.GetString("GridLayoutChangeToNewLayoutIdMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GridLayoutManager() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GridLayoutManager", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GrModeBackwardDiagonal() As String
            Get
                Return ResourceManager.GetString("GrModeBackwardDiagonal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GrModeForwardDiagonal() As String
            Get
                Return ResourceManager.GetString("GrModeForwardDiagonal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GrModeHorizental() As String
            Get
                Return ResourceManager.GetString("GrModeHorizental", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GrModeVertical() As String
            Get
                Return ResourceManager.GetString("GrModeVertical", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GroohGheirGhabelTaghir() As String
            Get
                Return ResourceManager.GetString("GroohGheirGhabelTaghir", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Group1FiltetTXT() As String
            Get
                Return ResourceManager.GetString("Group1FiltetTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Group2FiltetTXT() As String
            Get
                Return ResourceManager.GetString("Group2FiltetTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GroupCMBNulltxt() As String
            Get
                Return ResourceManager.GetString("GroupCMBNulltxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GroupHasMemberMSG() As String
            Get
                Return ResourceManager.GetString("GroupHasMemberMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GroupNameRequestMs() As String
            Get
                Return ResourceManager.GetString("GroupNameRequestMs", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property GroupNameStr() As String
            Get
                Return ResourceManager.GetString("GroupNameStr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Hameh() As String
            Get
                Return ResourceManager.GetString("Hameh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HavalehListFilterDisplay() As String
            Get
                Return ResourceManager.GetString("HavalehListFilterDisplay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property help_icon_4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("help-icon-4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property helpIMG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("helpIMG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property HesabNo() As String
            Get
                Return ResourceManager.GetString("HesabNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HIDNo() As String
            Get
                Return ResourceManager.GetString("HIDNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HowToSaveUserRowNoMsg() As String
            Get
                Return ResourceManager.GetString("HowToSaveUserRowNoMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property icon_question_8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icon-question-8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ignore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Ignore", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ignore1() As String
            Get
                Return ResourceManager.GetString("Ignore1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImgFile() As String
            Get
                Return ResourceManager.GetString("ImgFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportGoodsFromExelAcceptMSG() As String
            Get
                Return ResourceManager.GetString("ImportGoodsFromExelAcceptMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportGoodsFromExelErrorMSG() As String
            Get
                Return ResourceManager.GetString("ImportGoodsFromExelErrorMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportGoodsFromExelNoSetFile() As String
            Get
                Return ResourceManager.GetString("ImportGoodsFromExelNoSetFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportPersonFromExel() As String
            Get
                Return ResourceManager.GetString("ImportPersonFromExel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ImportPersonFromExelMSG() As String
            Get
                Return ResourceManager.GetString("ImportPersonFromExelMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property INFOIMG() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("INFOIMG", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property InsertTransactionNoMsg() As String
            Get
                Return ResourceManager.GetString("InsertTransactionNoMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InternalAccountCantbeDeleted() As String
            Get
                Return ResourceManager.GetString("InternalAccountCantbeDeleted", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InternalAccountCantEditCode() As String
            Get
                Return ResourceManager.GetString("InternalAccountCantEditCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InternalAccountMustDeleteFromItsForm() As String
            Get
                Return ResourceManager.GetString("InternalAccountMustDeleteFromItsForm", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IntroGetMobileTXT() As String
            Get
                Return ResourceManager.GetString("IntroGetMobileTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IntroSuccessSaved() As String
            Get
                Return ResourceManager.GetString("IntroSuccessSaved", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvalidDongleCodeErr() As String
            Get
                Return ResourceManager.GetString("InvalidDongleCodeErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvalidPropertyValueMsg() As String
            Get
                Return ResourceManager.GetString("InvalidPropertyValueMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Inventory_DeleteErr_FirstDeleteInvoiceMsg() As String
            Get
                Return ResourceManager.GetString("Inventory_DeleteErr_FirstDeleteInvoiceMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Inventory_NotExistsGoodInInvenoryErr() As String
            Get
                Return ResourceManager.GetString("Inventory_NotExistsGoodInInvenoryErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryDeleteWarningMsg() As String
            Get
                Return ResourceManager.GetString("InventoryDeleteWarningMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryEXCCreateBody() As String
            Get
                Return ResourceManager.GetString("InventoryEXCCreateBody", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryEXCDeleteOldBody() As String
            Get
                Return ResourceManager.GetString("InventoryEXCDeleteOldBody", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryEXCMakeHeader() As String
            Get
                Return ResourceManager.GetString("InventoryEXCMakeHeader", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryInSerialNoInsertedErr() As String
            Get
                Return ResourceManager.GetString("InventoryInSerialNoInsertedErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryInTransferSerialIsbeforeRegister() As String
            Get
                Return ResourceManager.GetString("InventoryInTransferSerialIsbeforeRegister", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryInTxt() As String
            Get
                Return ResourceManager.GetString("InventoryInTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryNotFoundException() As String
            Get
                Return ResourceManager.GetString("InventoryNotFoundException", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryNotSaveYet() As String
            Get
                Return ResourceManager.GetString("InventoryNotSaveYet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryOutTransferSerialIsbeforeRegister() As String
            Get
                Return ResourceManager.GetString("InventoryOutTransferSerialIsbeforeRegister", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryOutTxt() As String
            Get
                Return ResourceManager.GetString("InventoryOutTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryQtyNotSameInvoiceQtyErr() As String
            Get
                Return ResourceManager.GetString("InventoryQtyNotSameInvoiceQtyErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryQtyNotSameTransferQtyErr() As String
            Get
                Return ResourceManager.GetString("InventoryQtyNotSameTransferQtyErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventorySerialIsbeforeRegister() As String
            Get
                Return ResourceManager.GetString("InventorySerialIsbeforeRegister", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventorySerialNotValidErr() As String
            Get
                Return ResourceManager.GetString("InventorySerialNotValidErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventorySerialTXT() As String
            Get
                Return ResourceManager.GetString("InventorySerialTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryToStringFormat() As String
            Get
                Return ResourceManager.GetString("InventoryToStringFormat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryToStringFormatForInvoice() As String
            Get
                Return ResourceManager.GetString("InventoryToStringFormatForInvoice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryTransferInTxt() As String
            Get
                Return ResourceManager.GetString("InventoryTransferInTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryTransferOutTxt() As String
            Get
                Return ResourceManager.GetString("InventoryTransferOutTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryViewerFormCaptionIn() As String
            Get
                Return ResourceManager.GetString("InventoryViewerFormCaptionIn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InventoryViewerFormCaptionOut() As String
            Get
                Return ResourceManager.GetString("InventoryViewerFormCaptionOut", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Invoice_HasMovadianRowCanNotToDelete() As String
            Get
                Return ResourceManager.GetString("Invoice_HasMovadianRowCanNotToDelete", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Invoice_Visitor1NotSelectedErr() As String
            Get
                Return ResourceManager.GetString("Invoice_Visitor1NotSelectedErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Invoice_Visitor2NotSelectedErr() As String
            Get
                Return ResourceManager.GetString("Invoice_Visitor2NotSelectedErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceAccNotSameInventoryAccErr() As String
            Get
                Return ResourceManager.GetString("InvoiceAccNotSameInventoryAccErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceBeforeWarehouseCountingCreateErr() As String
            Get
                Return ResourceManager.GetString("InvoiceBeforeWarehouseCountingCreateErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceBeforeWarehouseCountingDeleteErr() As String
            Get
                Return ResourceManager.GetString("InvoiceBeforeWarehouseCountingDeleteErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceBeforeWarehouseCountingEditErr() As String
            Get
                Return ResourceManager.GetString("InvoiceBeforeWarehouseCountingEditErr", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceBenefitTXT() As String
            Get
                Return ResourceManager.GetString("InvoiceBenefitTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceBodyHasErrorMSG() As String
            Get
                Return ResourceManager.GetString("InvoiceBodyHasErrorMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceBuyAccountTitle() As String
            Get
                Return ResourceManager.GetString("InvoiceBuyAccountTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceBuyTxt() As String
            Get
                Return ResourceManager.GetString("InvoiceBuyTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceCommentTXT() As String
            Get
                Return ResourceManager.GetString("InvoiceCommentTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceDateTXT() As String
            Get
                Return ResourceManager.GetString("InvoiceDateTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceDeleteWarningMsg() As String
            Get
                Return ResourceManager.GetString("InvoiceDeleteWarningMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceDeletewithDocMsg() As String
            Get
                Return ResourceManager.GetString("InvoiceDeletewithDocMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceDeletewithDocToTempMsg() As String
            Get
                Return ResourceManager.GetString("InvoiceDeletewithDocToTempMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceFromBuyAccountTitle() As String
            Get
                Return ResourceManager.GetString("InvoiceFromBuyAccountTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceFromBuyTxt() As String
            Get
                Return ResourceManager.GetString("InvoiceFromBuyTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceFromSellAccountTitle() As String
            Get
                Return ResourceManager.GetString("InvoiceFromSellAccountTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceFromSellTxt() As String
            Get
                Return ResourceManager.GetString("InvoiceFromSellTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceHasInventoryMsg() As String
            Get
                Return ResourceManager.GetString("InvoiceHasInventoryMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceNotFoundException() As String
            Get
                Return ResourceManager.GetString("InvoiceNotFoundException", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceNoTXT() As String
            Get
                Return ResourceManager.GetString("InvoiceNoTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceSavedMsg() As String
            Get
                Return ResourceManager.GetString("InvoiceSavedMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceSavedNotAccountMsg() As String
            Get
                Return ResourceManager.GetString("InvoiceSavedNotAccountMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceSavedNotBankMsg() As String
            Get
                Return ResourceManager.GetString("InvoiceSavedNotBankMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceSavedNotCashMsg() As String
            Get
                Return ResourceManager.GetString("InvoiceSavedNotCashMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceSellAccountTitle() As String
            Get
                Return ResourceManager.GetString("InvoiceSellAccountTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceSellTxt() As String
            Get
                Return ResourceManager.GetString("InvoiceSellTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceSerialIsbeforeRegister() As String
            Get
                Return ResourceManager.GetString("InvoiceSerialIsbeforeRegister", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceStatus() As String
            Get
                Return ResourceManager.GetString("InvoiceStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceToStringFormat() As String
            Get
                Return ResourceManager.GetString("InvoiceToStringFormat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceTransferInTxt() As String
            Get
                Return ResourceManager.GetString("InvoiceTransferInTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceTransferOutTxt() As String
            Get
                Return ResourceManager.GetString("InvoiceTransferOutTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceViewerFormCaptionBuy() As String
            Get
                Return ResourceManager.GetString("InvoiceViewerFormCaptionBuy", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceViewerFormCaptionFromBuy() As String
            Get
                Return ResourceManager.GetString("InvoiceViewerFormCaptionFromBuy", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceViewerFormCaptionFromSell() As String
            Get
                Return ResourceManager.GetString("InvoiceViewerFormCaptionFromSell", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceViewerFormCaptionSell() As String
            Get
                Return ResourceManager.GetString("InvoiceViewerFormCaptionSell", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property InvoiceZeroAmountMsg() As String
            Get
                Return ResourceManager.GetString("InvoiceZeroAmountMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property IsmovaghatInvoiceForInventoryErr() As String
            Get
                Return ResourceManager.GetString("IsmovaghatInvoiceForInventoryErr", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
