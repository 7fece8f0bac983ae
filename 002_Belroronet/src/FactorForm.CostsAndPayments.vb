' Handles the cost, discount, currency and settlement actions of the invoice form. Cost rows in
' Invoice.InvoiceCost are priced from the invoice amount, and discounts or spread costs are
' written into the InvoiceBody rows. After each change, FillOtherTotalBox, FillTotalBox and
' FillMaliatAmountBox refresh the totals. Every settlement handler runs the same steps: clear
' Invoice.Amani, IsValidate, FillInvoiceItems, IsValidateInventory, check the target account, then
' hand the invoice to DocTemplate. A failed hand-off or an exception calls MakeNewRow(True). Most
' ribbon items just forward to a click handler with Nothing arguments. Option Compare Text makes
' string = and <> comparisons in this file case-insensitive.
Option Compare Text
Imports System.Globalization
Imports DevExpress.Utils.Win
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Popup
Imports PelvaVel
Imports PelvaVel.LocalSets
Imports PelvaVel.myTools

Partial Public Class FactorForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

#Region "Cost"

    ''' <summary>
    ''' Prices cost rows as a flat percent of the invoice amount, for example 9 percent of 1,000,000
    ''' gives 90,000. With CalAll False, only rows whose SysCode matches the focused row of
    ''' OtherGridView change. With CalAll True, the Or makes every row match.
    ''' </summary>
    Private Sub CalCostPersents(ByVal CalAll As Boolean)
        Dim SysCode As Integer
        ' SysCode stays 0 when CalAll is True. The comparison below still runs because VB Or does
        ' not short-circuit, but CalAll alone decides the match.
        If CalAll = False Then SysCode = OtherGridView.GetDataRow(OtherGridView.FocusedRowHandle)("SysCode")
        For Each Dr As DataRow In Invoice.InvoiceCost.Rows
            If Dr("SysCode") = SysCode Or CalAll Then
                Dr("Amount") = Invoice.InvoiceAmount * Dr("CostPersent") / 100
            End If
        Next
    End Sub

    ''' <summary>
    ''' Applies each cost percent to what remains after the earlier rows, so table row order changes
    ''' the result. For example, 1,000 with rows of 10 and 5 percent gives 100, then 5 percent of
    ''' 900, which is 45.
    ''' </summary>
    Private Sub CalIncrimentalCostPercents()
        Dim TotalInvoice As Decimal = Invoice.InvoiceAmount
        For Each Dr As DataRow In Invoice.InvoiceCost.Rows
            Dim Amount As Decimal = TotalInvoice * Dr("CostPersent") / 100
            Dr("Amount") = Amount
            TotalInvoice = TotalInvoice - Amount
        Next
    End Sub
#End Region

    ''' <summary>
    ''' Stores the popup width the user left, so the next Popup can restore it. Then removes the
    ''' active filter of every column, so the next drop-down opens with the full list.
    ''' </summary>
    Private Sub GoodCmbEditor_CloseUp(ByVal sender As Object, ByVal e As CloseUpEventArgs) Handles GoodCmbEditor.CloseUp
        Dim popupControl As IPopupControl = CType(sender, IPopupControl)
        Dim popupForm As PopupGridLookUpEditForm = CType(popupControl.PopupWindow, PopupGridLookUpEditForm)
        GoodCmbPopupWidth = popupForm.Width
        For ColumnIndex As Integer = 0 To GoodCmbEditor.View.Columns.Count - 1
            GoodCmbEditor.View.ActiveFilter.Remove(GoodCmbEditor.View.Columns(ColumnIndex))
        Next
    End Sub


    ''' <summary>
    ''' Reopens the popup at the stored width, with a floor of 200. A stored 150, or the 0 of a
    ''' field never set, opens at 200.
    ''' </summary>
    Private Sub GoodCmbEditor_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles GoodCmbEditor.Popup
        Dim popupControl As IPopupControl = CType(sender, IPopupControl)
        Dim popupForm As PopupGridLookUpEditForm = CType(popupControl.PopupWindow, PopupGridLookUpEditForm)

        popupForm.Width = IIf(GoodCmbPopupWidth < 200, 200, GoodCmbPopupWidth)
    End Sub

    ''' <summary>
    ''' Any edit to the name text resets AccountCode to 0.
    ''' </summary>
    Private Sub NameBox_Modified(ByVal sender As Object, ByVal e As EventArgs) Handles NameBox.Modified
        AccountCode = 0
    End Sub

    ''' <summary>
    ''' Lets the user type "=" plus a line total instead of a unit value. Any failed conversion is
    ''' swallowed by the empty Catch, and the typed value then goes through unchanged.
    ''' </summary>
    Private Sub MainGridView_ValidatingEditor(ByVal sender As Object, ByVal e As BaseContainerValidateEditorEventArgs) Handles MainGridView.ValidatingEditor
        Try

            Dim FocusedRow = MainGridView.GetFocusedDataRow()
            If e.Value.ToString.StartsWith("=") And MainGridView.FocusedColumn.FieldName.ToLower = "fee" Then
                ' The total after "=" is divided by the row's Quantity. The result is rounded
                ' through FormatCurrency's currency string and parsed back to Double. For example,
                ' "=1000" with Quantity 3 gives 333.333…, shown as 333.33.
                e.Value = CDbl(FormatCurrency((e.Value.ToString.Remove(0, 1) / FocusedRow("Quantity"))))
            End If
            ' The same rule for the Quantity column: the total is divided by Fee, with no currency rounding.
            If e.Value.ToString.StartsWith("=") And MainGridView.FocusedColumn.FieldName.ToLower = "quantity" Then
                ' For example, "=12" with Fee 4 stores 3 as a Decimal.
                e.Value = CDec(e.Value.ToString.Remove(0, 1) / FocusedRow("Fee"))
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub CurrencyCMB_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CurrencyCMB.EditValueChanged
        ' The refresh runs only while i is above zero. Because i grows on every change, the change
        ' that finds i at 0 only increments it.
        If i > 0 Then
            Currency.RefreshBaserate()
            BaseRateBox.Text = Currency.GetBaseRateInvoice(CurrencyCMB.ItemIndex)
            MainRateBox.Text = Currency.GetMainRateInvoice(CurrencyCMB.ItemIndex)
            CurLBL.Text = CurrencyCMB.SelectedText
            CurID = CInt(CurrencyCMB.EditValue)
            ' A currency ID of 0 zeroes both item and other totals before the boxes are
            ' recalculated.
            If CurID = 0 Then
                KalaTotalTXT.Text = 0
                OtherTotalTXT.Text = 0
            End If
            ' Grid settings are applied before the culture change, and the culture before the
            ' totals, so the totals refill under the new formats.
            GridSetting()
            chaingeCurGrid(CurID)
            FillTotalBox()
            FillMaliatAmountBox()
            FillOtherTotalBox()
        End If
        i += 1
    End Sub

    ''' <summary>
    ''' Formats the money columns and two price editors with one culture. ID 0 uses AppVar.Culcure.
    ''' Any other ID builds a CultureInfo from the currency's sign name, which throws if the name is
    ''' not a known culture.
    ''' </summary>
    Private Sub chaingeCurGrid(ByVal ID As Integer)
        Dim culture As CultureInfo
        If ID = 0 Then
            culture = AppVar.Culcure
        Else
            Dim SignName As String = Currency.CurrencySignName(ID)
            culture = New CultureInfo(SignName)
        End If
        Dim FeeCol As DevExpress.XtraGrid.Columns.GridColumn = MainGridView.Columns("Fee")
        Dim TotalFeeCol As DevExpress.XtraGrid.Columns.GridColumn = MainGridView.Columns("TotalFee")
        Dim AvarezCol As DevExpress.XtraGrid.Columns.GridColumn = MainGridView.Columns("AvarezAmount")
        Dim MalyatCol As DevExpress.XtraGrid.Columns.GridColumn = MainGridView.Columns("MaliatAmount")
        Dim DiscountAmount2Col As DevExpress.XtraGrid.Columns.GridColumn = MainGridView.Columns("DiscountAmount2")
        Dim DiscountAmountCol As DevExpress.XtraGrid.Columns.GridColumn = MainGridView.Columns("DiscountAmount")

        ' With FormatType Custom and Format set to a CultureInfo, values are formatted by that
        ' culture's number settings.
        FeeCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        FeeCol.ColumnEdit.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        FeeCol.ColumnEdit.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        TotalFeeCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        AvarezCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        MalyatCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        DiscountAmount2Col.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        DiscountAmountCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom

        FeeCol.DisplayFormat.Format = culture
        FeeCol.ColumnEdit.DisplayFormat.Format = culture
        ' Fee's edit format gets no culture, so only display text follows the selected currency.
        FeeCol.ColumnEdit.EditFormat.Format = Nothing
        PriceCmbEditor.Mask.Culture = culture
        OtherPriceTxtEditor.Mask.Culture = culture

        TotalFeeCol.DisplayFormat.Format = culture
        AvarezCol.DisplayFormat.Format = culture
        MalyatCol.DisplayFormat.Format = culture
        DiscountAmount2Col.DisplayFormat.Format = culture
        DiscountAmountCol.DisplayFormat.Format = culture
    End Sub

    ''' <summary>
    ''' Sends the invoice to a POS device. Only Sell2, TransferOut and FromBuy invoices are allowed.
    ''' </summary>
    Private Sub POSBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles POSBtn.Click
        Invoice.Amani = False
        Try
            If Not IsValidate() Then
                ' A failed validation calls MakeNewRow(True). A failed inventory check below exits
                ' without it.
                MakeNewRow(True)
                Exit Sub
            End If
            FillInvoiceItems()
            If Not IsValidateInventory() Then Exit Sub
            Dim PosDevice As New POS(Invoice)
            ' A POS with no bank code (0) stops here with a message and sends nothing.
            If PosDevice.BanckCode = 0 Then
                MyMsgBox(My.Resources.NotSelectBankForPos)
                Exit Sub
            End If
            If Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2 Or Invoice.Type = InvoiceCls.InvoiveTypeCST.TransferOut Or Invoice.Type = InvoiceCls.InvoiveTypeCST.FromBuy Then
                ' A False result from InvoiceToPos calls MakeNewRow(True), as does any exception
                ' in the Catch.
                If Not DocTemplate.InvoiceToPos(Invoice, PosDevice) Then MakeNewRow(True)
            Else
                MyMsgBox(My.Resources.NoAccessPosInThisInvoice)
                Exit Sub
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
            MakeNewRow(True)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Payment date is today plus the entered number of days, and an empty box counts as 0 days. A
    ''' conversion or date error falls back to today. FollowDate below follows the same rule.
    ''' </summary>
    Private Sub DayPaymentBOX_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DayPaymentBOX.EditValueChanged
        Try
            PaymentDate.ShamsiDate = LocalSets.MYDate.AddToDate(AppVar.TodayDate, CInt(NullFilter(DayPaymentBOX.EditValue, 0)))
        Catch ex As Exception
            PaymentDate.ShamsiDate = AppVar.TodayDate
        End Try
    End Sub

    Private Sub DayFollowBOX_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DayFollowBOX.EditValueChanged
        Try
            FollowDate.ShamsiDate = LocalSets.MYDate.AddToDate(AppVar.TodayDate, CInt(NullFilter(DayFollowBOX.EditValue, 0)))
        Catch ex As Exception
            FollowDate.ShamsiDate = AppVar.TodayDate
        End Try
    End Sub

    ''' <summary>
    ''' Settles through the first bank account in ProgramSetting.Invoice, with its own follow-number
    ''' flag. Code 0 means no account is configured, and nothing is sent.
    ''' </summary>
    Private Sub Bank1BTN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Bank1BTN.Click
        Invoice.Amani = False
        Try
            If Not IsValidate() Then
                MakeNewRow(True)
                Exit Sub
            End If
            FillInvoiceItems()
            If Not IsValidateInventory() Then Exit Sub
            If ProgramSetting.Invoice.FirstBankAccountCode = 0 Then
                MyMsgBox(My.Resources.NotSelectBankForbank1)
                Exit Sub
            End If
            If Not DocTemplate.InvoiceToBank(Invoice, ProgramSetting.Invoice.FirstBankAccountCode, False, ProgramSetting.Invoice.FirstBankGetFollowNoChk) Then MakeNewRow(True)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
            MakeNewRow(True)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as Bank1BTN_Click, using the second bank account code and its follow-number flag.
    ''' </summary>
    Private Sub Bank2BTN_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Bank2BTN.Click
        Invoice.Amani = False
        Try
            If Not IsValidate() Then
                MakeNewRow(True)
                Exit Sub
            End If
            FillInvoiceItems()
            If Not IsValidateInventory() Then Exit Sub
            If ProgramSetting.Invoice.SecondBankAccountCode = 0 Then
                MyMsgBox(My.Resources.NotSelectBankForbank1)
                Exit Sub
            End If
            If Not DocTemplate.InvoiceToBank(Invoice, ProgramSetting.Invoice.SecondBankAccountCode, False, ProgramSetting.Invoice.SecondBankGetFollowNoChk) Then MakeNewRow(True)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
            MakeNewRow(True)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Spreads the invoice's total cost over the filled body rows as a per-unit BenefitCost. A cost
    ''' of 0 clears every row's BenefitCost. A cost of -1 returns with no change. Both early exits
    ''' skip the RefreshDataSource at the end.
    ''' </summary>
    Private Sub InvoiceCostOnInvoiceRow()

        Try
            If Invoice.CostAmount = 0 Then
                '--------------------Exit From function and set All Cost Amount to Zero
                For Each Dr As DataRow In Invoice.InvoiceBody.Rows
                    Dr("BenefitCost") = 0
                Next
                Exit Sub
            End If
            Dim InvoiceCostAmount As Decimal = Invoice.CostAmount
            If InvoiceCostAmount = -1 Then Return 'ErrOccured

            Dim TotalInvoice As Decimal
            TotalInvoice = Invoice.InvoiceAmount

            ' Cost-to-invoice ratio, truncated to four decimals. For example, 50,000 over
            ' 1,000,000 gives 0.05, and 0.123456 would give 0.1234. An invoice amount of 0 throws
            ' here and lands in the Catch.
            Dim DevideCost As Single = Fix(InvoiceCostAmount / TotalInvoice * 10000) / 10000

            Dim itemCostAmount As Decimal = 0
            For Each Dr As DataRow In Invoice.InvoiceBody.Rows
                If IsRowFilled(dr:=Dr) Then
                    ' Turns the row's share into cost per base unit. For example, TotalFee 200,000
                    ' × 0.05 ÷ Quantity 10 ÷ UnitRate 1 gives 1,000.
                    itemCostAmount = NullFilter(Dr("TotalFee"), 0) * DevideCost / Dr("Quantity") / Dr("UnitRate")
                    ' Rounded to two decimals, then converted by BaseRate ÷ MainRate. Equal rates
                    ' leave the 1,000 unchanged.
                    Dr("BenefitCost") = (Math.Round(itemCostAmount, 2) * BaseRateBox.EditValue) / MainRateBox.EditValue
                End If
            Next

            ' Commits the edits as the rows' original values. A RejectChanges after a later
            ' failure therefore only reverts changes made after this point.
            Invoice.InvoiceBody.AcceptChanges()

        Catch ex As Exception
            ' Reverts every uncommitted InvoiceBody edit, not only the ones made in this method.
            Invoice.InvoiceBody.RejectChanges()
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
        MainGrid.RefreshDataSource()
    End Sub

    Private Sub UseCreditCHK_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles UseCreditCHK.CheckedChanged
        ' A zero card credit leaves the cost rows and CRM.UseCredit untouched.
        If CardCreditBox.EditValue = 0 Then Exit Sub
        If UseCreditCHK.Checked Then
            For Each dr As DataRow In Invoice.InvoiceCost.Rows
                ' Only the cost row whose SysCode equals CRM.CostCode carries the credit. Checking
                ' the box sets that row to the credit amount, and unchecking sets it to 0.
                If dr("SysCode") = CRM.CostCode Then
                    dr("Amount") = CardCreditBox.EditValue
                End If
            Next
            CRM.UseCredit = True
            FillOtherTotalBox()
        Else
            For Each dr As DataRow In Invoice.InvoiceCost.Rows
                If dr("SysCode") = CRM.CostCode Then
                    dr("Amount") = 0
                End If
            Next
            CRM.UseCredit = False
            FillOtherTotalBox()
        End If
    End Sub

    Private Sub CalculateCostBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles CalculateCostBTN.ItemClick
        Try
            ' Holding Control recalculates every cost row. Otherwise only the row focused in
            ' OtherGridView is recalculated. Errors are silently ignored.
            CalCostPersents(ControlKeyPressed)
            FillOtherTotalBox()
            FillTotalBox()
            FillMaliatAmountBox()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub IncrimentalCostBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles IncrimentalCostBTN.ItemClick
        Try
            ' Same refresh order as the flat calculation, but each cost is taken from what remains
            ' after the earlier rows.
            CalIncrimentalCostPercents()
            FillOtherTotalBox()
            FillTotalBox()
            FillMaliatAmountBox()
        Catch ex As Exception

        End Try
    End Sub

#Region "rbBTN"

    ''' <summary>
    ''' Gives the ribbon page the form's caption before returning it as the page to show when
    ''' merged.
    ''' </summary>
    Public Function DefaultRibbonPage() As DevExpress.XtraBars.Ribbon.RibbonPage Implements IMDIChildWithDefaultRibbonPageWhenMerged.DefaultRibbonPage
        InvoiceRP.Text = Me.Text
        Return InvoiceRP
    End Function

    Private Sub BeHesabRbBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BeHesabRbBTN.ItemClick
        ' The ribbon items forward Nothing as sender and e, so the target handlers must not read
        ' either argument.
        BehesabBtn_Click(Nothing, Nothing)
    End Sub

    Private Sub NaghdiRbBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles NaghdiRbBTN.ItemClick
        NaghdiBtn_Click(Nothing, Nothing)
    End Sub

    Private Sub CustomeRbBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles CustomeRbBTN.ItemClick
        AdvanceBtn_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same flow as the fixed bank buttons. It calls the InvoiceToBank overload that takes no
    ''' account code, so no account check happens here.
    ''' </summary>
    Private Sub BankRbBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles BankRbBTN.ItemClick
        Invoice.Amani = False
        Try
            If Not IsValidate() Then
                MakeNewRow(True)
                Exit Sub
            End If
            FillInvoiceItems()
            If Not IsValidateInventory() Then Exit Sub
            If Not DocTemplate.InvoiceToBank(Invoice) Then MakeNewRow(True)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
            MakeNewRow(True)
        End Try
    End Sub

    Private Sub MovaghatRbBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles MovaghatRbBTN.ItemClick
        MovaghatBtn_Click(Nothing, Nothing)
    End Sub

    Private Sub AmaniRbBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles AmaniRbBTN.ItemClick
        AmaniBtn_Click(Nothing, Nothing)
    End Sub

    Private Sub PosRbBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles PosRbBTN.ItemClick
        ' The POS object is built before Try. An exception from its constructor therefore is not
        ' caught by this handler.
        Dim PosDevice As New POS(Invoice)
        Invoice.Amani = False
        Try
            If Not IsValidate() Then
                MakeNewRow(True)
                Exit Sub
            End If
            FillInvoiceItems()
            If Not IsValidateInventory() Then Exit Sub
            If PosDevice.BanckCode = 0 Then
                MyMsgBox(My.Resources.NotSelectBankForPos)
                Exit Sub
            End If
            If Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2 Or Invoice.Type = InvoiceCls.InvoiveTypeCST.TransferOut Or Invoice.Type = InvoiceCls.InvoiveTypeCST.FromBuy Then
                If Not DocTemplate.InvoiceToPos(Invoice, PosDevice) Then MakeNewRow(True)
            Else
                MyMsgBox(My.Resources.NoAccessPosInThisInvoice)
                Exit Sub
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
            MakeNewRow(True)
        Finally

        End Try
    End Sub

    Private Sub FirstBankRbBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles FirstBankRbBTN.ItemClick
        Bank1BTN_Click(Nothing, Nothing)
    End Sub

    Private Sub SecondBankRbBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles SecondBankRbBTN.ItemClick
        Bank2BTN_Click(Nothing, Nothing)
    End Sub

    Private Sub NewRowRbBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles NewRowRbBTN.ItemClick
        ' Adds an empty row first, then ActiveNewrowGood acts on it.
        MakeNewRow(True)
        ActiveNewrowGood()
    End Sub

    Private Sub RepriceRbBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles RepriceRbBTN.ItemClick
        RePrice()
    End Sub
#End Region

#Region "Discount"
    ''' <summary>
    ''' Spreads a typed discount amount over the filled rows. Each row's DiscountPercent grows by
    ''' the same ratio. A zero invoice amount returns before the prompt, and -1 from the input box
    ''' means cancel.
    ''' </summary>
    Private Sub DiscountRbBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles DiscountRbBTN.ItemClick
        Try
            If Invoice.InvoiceAmount = 0 Then Exit Sub
            Dim DiscountAmount As Decimal = MyInput.MyInputBox(My.Resources.GetInvoiceDiscountAmountMsg, 0D, -1)
            If DiscountAmount = -1 Then Exit Sub
            Dim TotalInvoice As Decimal = Invoice.InvoiceAmount
            ' Truncated to four decimals. For example, 25,000 over 1,000,000 adds 0.025 to each
            ' row.
            Dim DevideDiscount As Single = Fix(DiscountAmount / TotalInvoice * 10000) / 10000
            For Each Dr As DataRow In Invoice.InvoiceBody.Rows
                If IsRowFilled(dr:=Dr) Then
                    Dr("DiscountPercent") = NullFilter(Dr("DiscountPercent"), 0) + DevideDiscount
                End If
            Next
            FillTotalBox()
            ' Totals are refilled before AcceptChanges, so a failure in FillTotalBox also rolls
            ' back the discount edits.
            Invoice.InvoiceBody.AcceptChanges()
        Catch ex As Exception
            Invoice.InvoiceBody.RejectChanges()
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
        MainGrid.RefreshDataSource()
    End Sub

    Private Sub DiscountPerRbBTN_ItemClick(ByVal sender As Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles DiscountPerRbBTN.ItemClick
        Try
            ' Asks for a percent in "p" format. The value -1000 marks a cancelled prompt.
            Dim PercentAmount As Double = MyInput.MyInputBox(My.Resources.GetInvoiceDiscountAmountMsg, Nothing, -1000, "p")
            If PercentAmount = -1000 Then Exit Sub
            For Each Dr As DataRow In Invoice.InvoiceBody.Rows
                If IsRowFilled(dr:=Dr) Then
                    ' Rows with a PromotionGoodSysCode keep their own discount. Other filled rows
                    ' have DiscountPercent replaced, not added to.
                    If NullFilter(Dr("PromotionGoodSysCode"), 0) = 0 Then
                        Dr("DiscountPercent") = PercentAmount
                    End If
                End If
            Next
            FillTotalBox()
            Invoice.InvoiceBody.AcceptChanges()
        Catch ex As Exception
            Invoice.InvoiceBody.RejectChanges()
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
        MainGrid.RefreshDataSource()
    End Sub

#End Region

End Class
