Namespace My.Resources

    Partial Friend Module Resources

        Friend ReadOnly Property CheckInPropertyViewBankName() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewBankName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewCheckComment() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewCheckComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewComment() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewDate() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewFrom() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewFrom", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewFromBeHesabDate() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewFromBeHesabDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewFromDetailCode() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewFromDetailCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewFromIsReject() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewFromIsReject", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewFromIsTransfferd() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewFromIsTransfferd", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewFromLastStatus() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewFromLastStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewFromPassDate() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewFromPassDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewFromRejectDate() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewFromRejectDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewFromSayadiCode() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewFromSayadiCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewFromSayadiInquery() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewFromSayadiInquery", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewFromSndDoc() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewFromSndDoc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewLinkTo() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewLinkTo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewPassIn() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewPassIn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInPropertyViewSerial() As String
            Get
                Return ResourceManager.GetString("CheckInPropertyViewSerial", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckInRejectDate() As String
            Get
                Return ResourceManager.GetString("CheckInRejectDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckinSMSdefaultTxt() As String
            Get
                Return ResourceManager.GetString("CheckinSMSdefaultTxt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckIsBeingDeleteMSG() As String
            Get
                Return ResourceManager.GetString("CheckIsBeingDeleteMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckIsNotPassedWarning() As String
            Get
                Return ResourceManager.GetString("CheckIsNotPassedWarning", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckIsPassedBefore() As String
            Get
                Return ResourceManager.GetString("CheckIsPassedBefore", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckIsUsedBeforMSG() As String
            Get
                Return ResourceManager.GetString("CheckIsUsedBeforMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckKharjFilterDisplay() As String
            Get
                Return ResourceManager.GetString("CheckKharjFilterDisplay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckMark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CheckMark", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CheckMustPutInBankBeforMSG() As String
            Get
                Return ResourceManager.GetString("CheckMustPutInBankBeforMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckNotFoundException() As String
            Get
                Return ResourceManager.GetString("CheckNotFoundException", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckNotUsedFilterDisplay() As String
            Get
                Return ResourceManager.GetString("CheckNotUsedFilterDisplay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckOutAccountTitle() As String
            Get
                Return ResourceManager.GetString("CheckOutAccountTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckOutAutoComment() As String
            Get
                Return ResourceManager.GetString("CheckOutAutoComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckOutFilterString() As String
            Get
                Return ResourceManager.GetString("CheckOutFilterString", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckOutListFilterDisplay() As String
            Get
                Return ResourceManager.GetString("CheckOutListFilterDisplay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckOutPropertyViewCheckTo() As String
            Get
                Return ResourceManager.GetString("CheckOutPropertyViewCheckTo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckOutPropertyViewFromSndDoc() As String
            Get
                Return ResourceManager.GetString("CheckOutPropertyViewFromSndDoc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckPassInBankFilterDisplay() As String
            Get
                Return ResourceManager.GetString("CheckPassInBankFilterDisplay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckPropertyViewFromEnterDate() As String
            Get
                Return ResourceManager.GetString("CheckPropertyViewFromEnterDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckSMSProblem() As String
            Get
                Return ResourceManager.GetString("CheckSMSProblem", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckToStringFormat() As String
            Get
                Return ResourceManager.GetString("CheckToStringFormat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CheckUsedBefor() As String
            Get
                Return ResourceManager.GetString("CheckUsedBefor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChequRemainTXT() As String
            Get
                Return ResourceManager.GetString("ChequRemainTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChrckInFor_n_ScaduleMSG1() As String
            Get
                Return ResourceManager.GetString("ChrckInFor_n_ScaduleMSG1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChrckInForTodayScaduleMSG1() As String
            Get
                Return ResourceManager.GetString("ChrckInForTodayScaduleMSG1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChrckOutFor_n_ScaduleMSG() As String
            Get
                Return ResourceManager.GetString("ChrckOutFor_n_ScaduleMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChrckOutForTodayScaduleMSG() As String
            Get
                Return ResourceManager.GetString("ChrckOutForTodayScaduleMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property close() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("close", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property close2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("close2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CloseAllWindowsHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CloseAllWindowsHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CnnTestNotSuccess() As String
            Get
                Return ResourceManager.GetString("CnnTestNotSuccess", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CnnTestSuccess() As String
            Get
                Return ResourceManager.GetString("CnnTestSuccess", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code() As String
            Get
                Return ResourceManager.GetString("Code", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code0_Bank_4() As String
            Get
                Return ResourceManager.GetString("Code0_Bank_4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code0_Budget_6() As String
            Get
                Return ResourceManager.GetString("Code0_Budget_6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code0_Cash_5() As String
            Get
                Return ResourceManager.GetString("Code0_Cash_5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code0_CheckIn_9() As String
            Get
                Return ResourceManager.GetString("Code0_CheckIn_9", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code0_CheckOut_10() As String
            Get
                Return ResourceManager.GetString("Code0_CheckOut_10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code0_Cost_3() As String
            Get
                Return ResourceManager.GetString("Code0_Cost_3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code0_DepositIn_11() As String
            Get
                Return ResourceManager.GetString("Code0_DepositIn_11", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code0_DepositOut_12() As String
            Get
                Return ResourceManager.GetString("Code0_DepositOut_12", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code0_InvestMent_13() As String
            Get
                Return ResourceManager.GetString("Code0_InvestMent_13", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code0_InvoiceBuy_2() As String
            Get
                Return ResourceManager.GetString("Code0_InvoiceBuy_2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code0_InvoiceSell_14() As String
            Get
                Return ResourceManager.GetString("Code0_InvoiceSell_14", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code0_PaymentIn_7() As String
            Get
                Return ResourceManager.GetString("Code0_PaymentIn_7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code0_PayMentOut_8() As String
            Get
                Return ResourceManager.GetString("Code0_PayMentOut_8", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Code0_Person_1() As String
            Get
                Return ResourceManager.GetString("Code0_Person_1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colAccountSysCode() As String
            Get
                Return ResourceManager.GetString("colAccountSysCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ColActCode() As String
            Get
                Return ResourceManager.GetString("ColActCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ColActTitle() As String
            Get
                Return ResourceManager.GetString("ColActTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ColActTitle0() As String
            Get
                Return ResourceManager.GetString("ColActTitle0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colAddress() As String
            Get
                Return ResourceManager.GetString("colAddress", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colAmmount() As String
            Get
                Return ResourceManager.GetString("colAmmount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colAmmountIn() As String
            Get
                Return ResourceManager.GetString("colAmmountIn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colAmmountOut() As String
            Get
                Return ResourceManager.GetString("colAmmountOut", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colAvgFee() As String
            Get
                Return ResourceManager.GetString("colAvgFee", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colBankName() As String
            Get
                Return ResourceManager.GetString("colBankName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colBankToName() As String
            Get
                Return ResourceManager.GetString("colBankToName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colBarCode() As String
            Get
                Return ResourceManager.GetString("colBarCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colBarCodeAnbar() As String
            Get
                Return ResourceManager.GetString("colBarCodeAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colCheckComment() As String
            Get
                Return ResourceManager.GetString("colCheckComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colCheckDate() As String
            Get
                Return ResourceManager.GetString("colCheckDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colCode() As String
            Get
                Return ResourceManager.GetString("colCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colCodeAnbar() As String
            Get
                Return ResourceManager.GetString("colCodeAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colCodeFanee() As String
            Get
                Return ResourceManager.GetString("colCodeFanee", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colColor() As String
            Get
                Return ResourceManager.GetString("colColor", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colColorAnbar() As String
            Get
                Return ResourceManager.GetString("colColorAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colColorListAnbar() As String
            Get
                Return ResourceManager.GetString("colColorListAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colComment() As String
            Get
                Return ResourceManager.GetString("colComment", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colCreditLimit() As String
            Get
                Return ResourceManager.GetString("colCreditLimit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colDetailCode() As String
            Get
                Return ResourceManager.GetString("colDetailCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colDiscountAmount() As String
            Get
                Return ResourceManager.GetString("colDiscountAmount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colDiscountPerAnbar() As String
            Get
                Return ResourceManager.GetString("colDiscountPerAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colDiscountPercent() As String
            Get
                Return ResourceManager.GetString("colDiscountPercent", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colDocDate() As String
            Get
                Return ResourceManager.GetString("colDocDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colFee() As String
            Get
                Return ResourceManager.GetString("colFee", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colFstUnitAnbar() As String
            Get
                Return ResourceManager.GetString("colFstUnitAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colGoodSysCode() As String
            Get
                Return ResourceManager.GetString("colGoodSysCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colGroupName1() As String
            Get
                Return ResourceManager.GetString("colGroupName1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colGroupName2() As String
            Get
                Return ResourceManager.GetString("colGroupName2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colIntroducer() As String
            Get
                Return ResourceManager.GetString("colIntroducer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colLastDate() As String
            Get
                Return ResourceManager.GetString("colLastDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colLastDateAnbar() As String
            Get
                Return ResourceManager.GetString("colLastDateAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colLastFeeAnbar() As String
            Get
                Return ResourceManager.GetString("colLastFeeAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colLastSellerAnbar() As String
            Get
                Return ResourceManager.GetString("colLastSellerAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colName() As String
            Get
                Return ResourceManager.GetString("colName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colNumber() As String
            Get
                Return ResourceManager.GetString("colNumber", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ColorBrown() As String
            Get
                Return ResourceManager.GetString("ColorBrown", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colOrderPointAnbar() As String
            Get
                Return ResourceManager.GetString("colOrderPointAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ColorOrange() As String
            Get
                Return ResourceManager.GetString("ColorOrange", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ColorRed() As String
            Get
                Return ResourceManager.GetString("ColorRed", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ColorTXT() As String
            Get
                Return ResourceManager.GetString("ColorTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ColorWhit() As String
            Get
                Return ResourceManager.GetString("ColorWhit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ColorYellow() As String
            Get
                Return ResourceManager.GetString("ColorYellow", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colQuantity() As String
            Get
                Return ResourceManager.GetString("colQuantity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colQuantityAnbar() As String
            Get
                Return ResourceManager.GetString("colQuantityAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colRemain() As String
            Get
                Return ResourceManager.GetString("colRemain", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colRemain1() As String
            Get
                Return ResourceManager.GetString("colRemain1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ColRowNo() As String
            Get
                Return ResourceManager.GetString("ColRowNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSalePrice1() As String
            Get
                Return ResourceManager.GetString("colSalePrice1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSalePrice2() As String
            Get
                Return ResourceManager.GetString("colSalePrice2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSalePrice3() As String
            Get
                Return ResourceManager.GetString("colSalePrice3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSalePrice4() As String
            Get
                Return ResourceManager.GetString("colSalePrice4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSalePrice5() As String
            Get
                Return ResourceManager.GetString("colSalePrice5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSalePriceNo() As String
            Get
                Return ResourceManager.GetString("colSalePriceNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSecUnitAnbar() As String
            Get
                Return ResourceManager.GetString("colSecUnitAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSecurLevel() As String
            Get
                Return ResourceManager.GetString("colSecurLevel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSerialNo() As String
            Get
                Return ResourceManager.GetString("colSerialNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSerialNo1() As String
            Get
                Return ResourceManager.GetString("colSerialNo1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSerialNoAnbar() As String
            Get
                Return ResourceManager.GetString("colSerialNoAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSerialNoListAnbar() As String
            Get
                Return ResourceManager.GetString("colSerialNoListAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSign() As String
            Get
                Return ResourceManager.GetString("colSign", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSize() As String
            Get
                Return ResourceManager.GetString("colSize", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSizeAnbar() As String
            Get
                Return ResourceManager.GetString("colSizeAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSizeListAnbar() As String
            Get
                Return ResourceManager.GetString("colSizeListAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colStatus() As String
            Get
                Return ResourceManager.GetString("colStatus", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colSubTotalFee() As String
            Get
                Return ResourceManager.GetString("colSubTotalFee", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colTelNo() As String
            Get
                Return ResourceManager.GetString("colTelNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colTelTypes() As String
            Get
                Return ResourceManager.GetString("colTelTypes", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property coltermAnbar() As String
            Get
                Return ResourceManager.GetString("coltermAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colTitle() As String
            Get
                Return ResourceManager.GetString("colTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colTitle0() As String
            Get
                Return ResourceManager.GetString("colTitle0", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colTitleAnbar() As String
            Get
                Return ResourceManager.GetString("colTitleAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colTitleInvoiceCost() As String
            Get
                Return ResourceManager.GetString("colTitleInvoiceCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colTotalFee() As String
            Get
                Return ResourceManager.GetString("colTotalFee", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ColTotalQuantity() As String
            Get
                Return ResourceManager.GetString("ColTotalQuantity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colTypeAnbar() As String
            Get
                Return ResourceManager.GetString("colTypeAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colUnit() As String
            Get
                Return ResourceManager.GetString("colUnit", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colUnitFee() As String
            Get
                Return ResourceManager.GetString("colUnitFee", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colUnitRate() As String
            Get
                Return ResourceManager.GetString("colUnitRate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colUnitRateAnbar() As String
            Get
                Return ResourceManager.GetString("colUnitRateAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colUserName() As String
            Get
                Return ResourceManager.GetString("colUserName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colUserPrice() As String
            Get
                Return ResourceManager.GetString("colUserPrice", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colUserPriceAnbar() As String
            Get
                Return ResourceManager.GetString("colUserPriceAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colUserRowNo() As String
            Get
                Return ResourceManager.GetString("colUserRowNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colVisitorAmount() As String
            Get
                Return ResourceManager.GetString("colVisitorAmount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colVisitorPer() As String
            Get
                Return ResourceManager.GetString("colVisitorPer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colVisitorPer1() As String
            Get
                Return ResourceManager.GetString("colVisitorPer1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colWareHouse() As String
            Get
                Return ResourceManager.GetString("colWareHouse", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colWarehouseAnbar() As String
            Get
                Return ResourceManager.GetString("colWarehouseAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colWareHouseListAnbar() As String
            Get
                Return ResourceManager.GetString("colWareHouseListAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colWeight() As String
            Get
                Return ResourceManager.GetString("colWeight", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property colWeightAnbar() As String
            Get
                Return ResourceManager.GetString("colWeightAnbar", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CombineDocsMsg() As String
            Get
                Return ResourceManager.GetString("CombineDocsMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentAccountTransfer() As String
            Get
                Return ResourceManager.GetString("CommentAccountTransfer", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentBankCashIn() As String
            Get
                Return ResourceManager.GetString("CommentBankCashIn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentBankCost() As String
            Get
                Return ResourceManager.GetString("CommentBankCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentBankToCash() As String
            Get
                Return ResourceManager.GetString("CommentBankToCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentCash() As String
            Get
                Return ResourceManager.GetString("CommentCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentCashToCash() As String
            Get
                Return ResourceManager.GetString("CommentCashToCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentCheckIn() As String
            Get
                Return ResourceManager.GetString("CommentCheckIn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentCheckInOut() As String
            Get
                Return ResourceManager.GetString("CommentCheckInOut", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentCheckInOutToBank() As String
            Get
                Return ResourceManager.GetString("CommentCheckInOutToBank", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentCheckInOutToCash() As String
            Get
                Return ResourceManager.GetString("CommentCheckInOutToCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentCheckOut() As String
            Get
                Return ResourceManager.GetString("CommentCheckOut", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentCheckOutToBank() As String
            Get
                Return ResourceManager.GetString("CommentCheckOutToBank", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentCheckOutToCash() As String
            Get
                Return ResourceManager.GetString("CommentCheckOutToCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentCost() As String
            Get
                Return ResourceManager.GetString("CommentCost", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentEsterdadCheck() As String
            Get
                Return ResourceManager.GetString("CommentEsterdadCheck", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentGhestIn() As String
            Get
                Return ResourceManager.GetString("CommentGhestIn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentGhestInOut() As String
            Get
                Return ResourceManager.GetString("CommentGhestInOut", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentGhestInOutCash() As String
            Get
                Return ResourceManager.GetString("CommentGhestInOutCash", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentHavalehBank() As String
            Get
                Return ResourceManager.GetString("CommentHavalehBank", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentInvoiceBuy() As String
            Get
                Return ResourceManager.GetString("CommentInvoiceBuy", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentInvoiceSell() As String
            Get
                Return ResourceManager.GetString("CommentInvoiceSell", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentSeperator() As String
            Get
                Return ResourceManager.GetString("CommentSeperator", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentSomeCheckIn() As String
            Get
                Return ResourceManager.GetString("CommentSomeCheckIn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentSomeCheckInOut() As String
            Get
                Return ResourceManager.GetString("CommentSomeCheckInOut", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentSomeCheckInOutToBank() As String
            Get
                Return ResourceManager.GetString("CommentSomeCheckInOutToBank", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentSomeCheckOut() As String
            Get
                Return ResourceManager.GetString("CommentSomeCheckOut", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentSomeCheckOutToBank() As String
            Get
                Return ResourceManager.GetString("CommentSomeCheckOutToBank", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommentSomeGhestInOut() As String
            Get
                Return ResourceManager.GetString("CommentSomeGhestInOut", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CommercialcharacterTXT() As String
            Get
                Return ResourceManager.GetString("CommercialcharacterTXT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ConnectionErrorMsg() As String
            Get
                Return ResourceManager.GetString("ConnectionErrorMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ConnectionStringRequest() As String
            Get
                Return ResourceManager.GetString("ConnectionStringRequest", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property contact2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("contact2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property contact21() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("contact21", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ContactAdded() As String
            Get
                Return ResourceManager.GetString("ContactAdded", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactPropertyViewAddress() As String
            Get
                Return ResourceManager.GetString("ContactPropertyViewAddress", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactPropertyViewCity() As String
            Get
                Return ResourceManager.GetString("ContactPropertyViewCity", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactPropertyViewEghtesadCode() As String
            Get
                Return ResourceManager.GetString("ContactPropertyViewEghtesadCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactPropertyViewEmail() As String
            Get
                Return ResourceManager.GetString("ContactPropertyViewEmail", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactPropertyViewFax() As String
            Get
                Return ResourceManager.GetString("ContactPropertyViewFax", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactPropertyViewHesabNo() As String
            Get
                Return ResourceManager.GetString("ContactPropertyViewHesabNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactPropertyViewMeliCode() As String
            Get
                Return ResourceManager.GetString("ContactPropertyViewMeliCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactPropertyViewMobile() As String
            Get
                Return ResourceManager.GetString("ContactPropertyViewMobile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactPropertyViewOstan() As String
            Get
                Return ResourceManager.GetString("ContactPropertyViewOstan", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactPropertyViewSabtNo() As String
            Get
                Return ResourceManager.GetString("ContactPropertyViewSabtNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactPropertyViewShenasehMeli() As String
            Get
                Return ResourceManager.GetString("ContactPropertyViewShenasehMeli", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactPropertyViewTel() As String
            Get
                Return ResourceManager.GetString("ContactPropertyViewTel", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ContactPropertyViewZipCode() As String
            Get
                Return ResourceManager.GetString("ContactPropertyViewZipCode", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CopyNumberRequestMsg() As String
            Get
                Return ResourceManager.GetString("CopyNumberRequestMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CostAccountTitle() As String
            Get
                Return ResourceManager.GetString("CostAccountTitle", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CostGroupFormCaption() As String
            Get
                Return ResourceManager.GetString("CostGroupFormCaption", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CostListFilterDisplay() As String
            Get
                Return ResourceManager.GetString("CostListFilterDisplay", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CostNotFoundException() As String
            Get
                Return ResourceManager.GetString("CostNotFoundException", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CreateNewLayoutDashboardMSG() As String
            Get
                Return ResourceManager.GetString("CreateNewLayoutDashboardMSG", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CreateSuccess() As String
            Get
                Return ResourceManager.GetString("CreateSuccess", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CreateSuccess1() As String
            Get
                Return ResourceManager.GetString("CreateSuccess1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property credit_card() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("credit_card", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
