' Checks each filled row of the invoice goods grid when the grid raises ValidateRow, against the
' row's good, the invoice type, program settings and the current user's policies. The good is
' loaded once into CurrentGood and reused while the row's good code stays the same. Each check
' reports through AddError or RemoveError with the row's DataRow and its own message key, so a
' passing check clears only its own message. Option Compare Text makes every string comparison
' here, such as units and empty serial or expiry texts, ignore letter case.
Option Compare Text

Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports Belroro.net.GoodCls
Imports PelvaVel.myTools
Imports Belroro.net.UsermanagerCls

Partial Public Class GoodsListDocOB
    Inherits DevExpress.XtraEditors.XtraUserControl

    Private Sub MainGridView_ValidateRow(sender As Object, e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) _
        Handles MainGridView.ValidateRow
        ' An exception in any check ends the pass and rejects the row with the exception message.
        ' Errors added or removed before that point stay as they are.
        Try
            ' A row without a good is not checked.
            If Not IsRowFilled(e.Row) Then Exit Sub
            ' CurrentGood is rebuilt only when no good is cached or its SysCode differs from the
            ' row's GoodSysCode, so moving between rows of the same good does not reload it.
            If CurrentGood Is Nothing OrElse CurrentGood.SysCode <> e.Row.Item("GoodSysCode") Then _
                CurrentGood = New GoodCls(e.Row.Item("GoodSysCode"))

            ' CheckDuplicate runs before every other check, so an exception from it skips all the
            ' checks below for this pass.
            CheckDuplicate()

            'check unit and unit rate
            If e.Row.Item("UnitRate") = 1 Then
                ' A rate of 1 means the row uses the good's first unit. If the good's own UnitRate
                ' is also 1, this branch always wins and SecUnit is never accepted.
                If e.Row.Item("Unit") <> CurrentGood.FstUnit Then
                    AddError(My.Resources.UnitAndUnitRateNotMachedErr, 0, e.Row.row)
                Else
                    RemoveError(My.Resources.UnitAndUnitRateNotMachedErr, 0, e.Row.row)
                End If
            ElseIf e.Row.Item("UnitRate") = CurrentGood.UnitRate Then
                ' Any rate other than 1 must equal the good's UnitRate and pair with SecUnit. For
                ' example, with UnitRate 12 a row at rate 12 in SecUnit passes, while rate 6 falls
                ' through to the error below.
                If e.Row.Item("Unit") <> CurrentGood.SecUnit Then
                    AddError(My.Resources.UnitAndUnitRateNotMachedErr, 0, e.Row.row)
                Else
                    RemoveError(My.Resources.UnitAndUnitRateNotMachedErr, 0, e.Row.row)
                End If
            Else
                ' An unknown rate adds the error with no matching remove here. It is cleared once
                ' the rate is corrected into one of the two branches above.
                AddError(My.Resources.UnitAndUnitRateNotMachedErr, 0, e.Row.row)
            End If

            'if Quantity Not Greater Than Zero
            If e.Row.Item("Quantity") <= 0 Then
                ' Zero and negative quantities are both rejected.
                AddError(My.Resources.QuantityLessThanAcceptable, 0, e.Row.row)
            Else
                RemoveError(My.Resources.QuantityLessThanAcceptable, 0, e.Row.row)
            End If

            'if Mojoodi Less Than Quantity
            If Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2 And ProgramSetting.Invoice.Sell.CheckMojoodiAndPriceInFactor Then
                ' Quantity times UnitRate gives base units, for example 3 boxes at rate 12 is 36,
                ' compared with CurrentGood.Remain. Service goods skip this stock test but not the
                ' purchase-fee test after it.
                If PublicTools.CheckPolicy(PolicyEnum.Anbar_Good_ShowInfo, True) Then
                    If e.Row.Item("Quantity") * e.Row.item("UnitRate") > CurrentGood.Remain And (CurrentGood.Type <> GoodUsageCST.Service) Then
                        AddError(My.Resources.e50603, 0, e.Row.row)
                    Else
                        RemoveError(My.Resources.e50603, 0, e.Row.row)
                    End If

                    ' Selling below the good's last fee is flagged only in this
                    ' settings-and-policy branch. The range check further down covers the general
                    ' case.
                    If e.Row.Item("NetFee") < CurrentGood.Lastfee Then
                        AddError(My.Resources.FiLessThanKharidError, 0, e.Row.row)
                    Else
                        RemoveError(My.Resources.FiLessThanKharidError, 0, e.Row.row)
                    End If
                End If


            End If

            'mojodi nadashtan kala dar anbar
            If Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2 Or Invoice.Type = InvoiceCls.InvoiveTypeCST.TransferOut Then
                ' The stock check runs unless the user has the ignore-availability policy, and the
                ' ErrorForStockAvailability setting forces it even then.
                If Not PublicTools.CheckPolicy(PolicyEnum.Anbar_Ignor_Availability, True) _
                   Or ProgramSetting.Invoice.Sell.ErrorForStockAvailability Then

                    ' Null detail fields become 0 or an empty string before the call, so a row
                    ' with no warehouse asks for warehouse 0. The invoice serial goes along with
                    ' the filters.
                    Dim dr As Double = CurrentGood.GetRemainDetail(NullFilter(e.Row.Item("WareHouse"), 0),
                                                                   NullFilter(e.Row.Item("SerialNo"), ""),
                                                                   NullFilter(e.Row.Item("DateExpire"), ""),
                                                                   NullFilter(e.Row.Item("Size"), 0) _
                                                                   , NullFilter(e.Row.Item("Color"), 0),
                                                                   Invoice.InvoiceSerial, 0)

                    ' The same base-unit product is compared with this detailed remain. For
                    ' example, 2 at rate 6 is 12, which exceeds a remain of 10 and adds the error.
                    If e.Row.Item("Quantity") * e.Row.item("UnitRate") > dr Then _
                        AddError(My.Resources.Err50603, 0, e.Row.row) Else _
                        RemoveError(My.Resources.Err50603, 0, e.Row.row)
                End If

                'check for sell less than lastfee?!
                If Not PublicTools.CheckPolicy(PolicyEnum.Anbar_SellUnderAndAbovePrice, True) Then
                    ' Services are held only to MaxSalePrice. Other goods must lie between Lastfee
                    ' and MaxSalePrice. For example, with Lastfee 100 and MaxSalePrice 150, a
                    ' NetFee of 90 or 160 is an error and 120 passes.
                    If CurrentGood.Type = GoodUsageCST.Service Then
                        If NullFilter(e.Row.Item("NetFee"), 0) > CurrentGood.MaxSalePrice Then
                            AddError(My.Resources.Err50611, 0, e.Row.row)
                        Else
                            RemoveError(My.Resources.Err50611, 0, e.Row.row)
                        End If

                    ElseIf NullFilter(e.Row.Item("NetFee"), 0) > CurrentGood.MaxSalePrice _
                        Or NullFilter(e.Row.Item("NetFee"), 0) < CurrentGood.Lastfee Then
                        AddError(My.Resources.Err50611, 0, e.Row.row)

                    Else
                        RemoveError(My.Resources.Err50611, 0, e.Row.row)
                    End If
                End If
            End If

            'check discounts
            If Not PublicTools.CheckPolicy(PolicyEnum.Anbar_Access_DiscountPer1, True) Then
                ' The row's first discount percent may not exceed the good's DiscountPer. A null
                ' percent counts as 0 and always passes.
                If NullFilter(e.Row.Item("DiscountPercent"), 0) > CurrentGood.DiscountPer Then

                    AddError(My.Resources.DiscountPer1NotValidErr, 0, e.Row.row)
                Else
                    RemoveError(My.Resources.DiscountPer1NotValidErr, 0, e.Row.row)
                End If
            End If

            If Not PublicTools.CheckPolicy(PolicyEnum.Anbar_Access_DiscountPer2, True) Then
                ' Without this policy, any nonzero second discount is refused, whatever its size.
                If NullFilter(e.Row.Item("DiscountPercent2"), 0) <> 0 Then

                    AddError(My.Resources.DiscountPer2NotValidErr, 0, e.Row.row)
                Else
                    RemoveError(My.Resources.DiscountPer2NotValidErr, 0, e.Row.row)
                End If
            End If

            If Not PublicTools.CheckPolicy(PolicyEnum.Anbar_Access_DiscountFee, True) Then
                ' The cap on the fixed discount is the good's DiscountPer multiplied by the row's
                ' SubTotalFee, with a null subtotal giving a cap of 0.
                If NullFilter(e.Row.Item("DiscountFee"), 0) > CurrentGood.DiscountPer * NullFilter(e.Row.Item("SubTotalFee"), 0) Then
                    AddError(My.Resources.DiscountFeeNotValidErr, 0, e.Row.row)
                Else
                    RemoveError(My.Resources.DiscountFeeNotValidErr, 0, e.Row.row)
                End If
            End If

            'bad az taggir fee ha dastresi be ghimat nadarad ta
            If Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2 Then

                If Not PublicTools.CheckPolicy(PolicyEnum.Anbar_Access_ChangePrice, True) Then

                    ' This check uses the list Fee, not NetFee, so discounts do not affect which
                    ' sale price is matched.
                    Dim f As Decimal = NullFilter(e.Row.Item("Fee"), 0)
                    ' Select Case takes the first sale price equal to the fee. If SalePrice1 and
                    ' SalePrice3 are both 200, a fee of 200 is judged only by the SalePrice1
                    ' policy. A fee matching none of the five is always an error.
                    Select Case f

                        Case CurrentGood.SalePrice1
                            If Not PublicTools.CheckPolicy(PolicyEnum.Anbar_Access_SalePrice1, True) Then
                                AddError(My.Resources.SalePriceIsNotValid, 0, e.Row.row)
                            Else
                                RemoveError(My.Resources.SalePriceIsNotValid, 0, e.Row.row)
                            End If
                        Case CurrentGood.SalePrice2
                            If Not PublicTools.CheckPolicy(PolicyEnum.Anbar_Access_SalePrice2, True) Then
                                AddError(My.Resources.SalePriceIsNotValid, 0, e.Row.row)
                            Else
                                RemoveError(My.Resources.SalePriceIsNotValid, 0, e.Row.row)
                            End If
                        Case CurrentGood.SalePrice3
                            If Not PublicTools.CheckPolicy(PolicyEnum.Anbar_Access_SalePrice3, True) Then
                                AddError(My.Resources.SalePriceIsNotValid, 0, e.Row.row)
                            Else
                                RemoveError(My.Resources.SalePriceIsNotValid, 0, e.Row.row)
                            End If
                        Case CurrentGood.SalePrice4
                            If Not PublicTools.CheckPolicy(PolicyEnum.Anbar_Access_SalePrice4, True) Then
                                AddError(My.Resources.SalePriceIsNotValid, 0, e.Row.row)
                            Else
                                RemoveError(My.Resources.SalePriceIsNotValid, 0, e.Row.row)
                            End If
                        Case CurrentGood.SalePrice5
                            If Not PublicTools.CheckPolicy(PolicyEnum.Anbar_Access_SalePrice5, True) Then
                                AddError(My.Resources.SalePriceIsNotValid, 0, e.Row.row)
                            Else
                                RemoveError(My.Resources.SalePriceIsNotValid, 0, e.Row.row)
                            End If
                        Case Else
                            AddError(My.Resources.SalePriceIsNotValid, 0, e.Row.row)
                    End Select

                    'sale price limited
                ElseIf Not AppVar.CurrentUser.UserGroupId = 1 Then
                    ' Users who may change the price, outside group 1, are kept to NetFee between
                    ' SalePrice4 and SalePrice5 when the policy or UserPriceLimited applies. For
                    ' example, with SalePrice4 80 and SalePrice5 120, a NetFee of 130 is rejected.
                    If PublicTools.CheckPolicy(PolicyEnum.Anbar_Access_LimitBetweenSalePrice4And5, True) _
                           Or UserPriceLimited Then

                        If e.Row.Item("NetFee") < CurrentGood.SalePrice4 Or e.Row.Item("NetFee") > CurrentGood.SalePrice5 Then
                            AddError(My.Resources.UserPriceLimitedErrMsg, 0, e.Row.row)
                        Else
                            RemoveError(My.Resources.UserPriceLimitedErrMsg, 0, e.Row.row)
                        End If
                    End If
                End If
            End If
            ' if quantity greater than max quantity
            If Invoice.Type = InvoiceCls.InvoiveTypeCST.Buy And ProgramSetting.Invoice.Buy.CheckMaxMojoodiInInvoiceBuy _
                And Invoice.InvoiceSerial = 0 Then
                ' This applies only to buy invoices with InvoiceSerial 0. Incoming base units plus
                ' current Remain must not pass MaxQTY. For example, Remain 40 plus 5 at rate 4
                ' gives 60, which exceeds a MaxQTY of 50.
                If e.Row.Item("Quantity") * e.Row.item("UnitRate") + CurrentGood.Remain > CurrentGood.MaxQTY Then
                    AddError(My.Resources.e50606, 0, e.Row.row)
                Else
                    RemoveError(My.Resources.e50606, 0, e.Row.row)
                End If
            End If
            'check Not Return Good
            If Invoice.Type = InvoiceCls.InvoiveTypeCST.FromSell Then
                ' On a return-from-sale invoice, a good marked NotReturn is rejected whatever its
                ' quantity.
                If CurrentGood.NotReturn Then
                    AddError(My.Resources.GoodNotReturnErr, 0, e.Row.row)
                Else
                    RemoveError(My.Resources.GoodNotReturnErr, 0, e.Row.row)
                End If
            End If

            'check serialno
            If CurrentGood.SerialNo Then
                ' For goods tracked by serial number, each row must carry a serial.
                If NullFilter(e.Row.Item("SerialNo"), "") = "" Then
                    AddError(My.Resources.SerialNoNotEntered, 0, e.Row.row)
                Else
                    RemoveError(My.Resources.SerialNoNotEntered, 0, e.Row.row)
                End If
                ' Each serial-tracked row must also hold exactly one base unit, with Quantity 1 at
                ' UnitRate 1.
                If e.Row.Item("Quantity") <> 1 _
                Or e.Row.Item("UnitRate") <> 1 Then
                    AddError(My.Resources.e50609, 0, e.Row.row)
                Else
                    RemoveError(My.Resources.e50609, 0, e.Row.row)
                End If
            End If

            'check dateExpire
            If CurrentGood.DateExpire Then
                ' The expiry text is checked only for a length of exactly 10 characters. Its
                ' content is not parsed as a date.
                If NullFilter(e.Row.Item("DateExpire"), "") = "" _
                    Or Not e.Row.Item("DateExpire").ToString.Length = 10 Then
                    AddError(My.Resources.DateExpireNotEntered, 0, e.Row.row)
                Else
                    RemoveError(My.Resources.DateExpireNotEntered, 0, e.Row.row)
                End If
            End If
            'check WareHouse
            If GoodCls.WareHouseList(0, False).Rows.Count > 0 Then
                ' The warehouse is required only while the warehouse list has rows. A null
                ' warehouse counts as 0, which means none was chosen.
                If NullFilter(e.Row.Item("WareHouse"), 0) = 0 Then _
                    AddError(My.Resources.NotChooseWareHouseWarning, 0, e.Row.row) _
                Else _
                    RemoveError(My.Resources.NotChooseWareHouseWarning, 0, e.Row.row)
            End If


        Catch ex As Exception
            ' Setting Valid to False keeps the grid from accepting the row and shows ErrorText to
            ' the user.
            e.Valid = False
            e.ErrorText = ex.Message
        End Try
    End Sub

End Class
