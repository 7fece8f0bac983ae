' Handles the invoice form's customer account, pricing and pre-save checks, working on the shared
' Invoice object and its InvoiceBody and InvoiceCost tables. Choosing an account fills customer
' details, the price level and the visitors, and RePrice then rewrites each filled row's Fee from
' that level. IsValidate runs an ordered chain of checks that stops at the first failure.
' FillInvoiceItems copies the form's fields into Invoice before it is saved. FillSerialNos turns a
' list of serial numbers into one body row per serial. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports System.Reflection
Imports PelvaVel
Imports PelvaVel.MyMsg
Imports PelvaVel.LocalSets
Imports PelvaVel.myTools

Partial Public Class FactorForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    Private Sub AccountCMB_KeyUp(sender As Object, e As KeyEventArgs) Handles AccountsCmb.KeyUp
        ' Only Ctrl+Delete clears the account. Modifiers must equal Control exactly, so
        ' Ctrl+Shift+Delete does nothing.
        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control Then
            AccountCode = 0
            NameBox.EditValue = ""
        End If
    End Sub

    ''' <summary>
    ''' Resets the price level to index 0 first, so a non-sale invoice or a missing account always
    ''' ends on the first level. Any failure clears the shown fields and sets AccountCode to 0, so
    ''' the form never keeps a half-loaded account.
    ''' </summary>
    Private Sub AccountsCMB_EditValueChanged(sender As Object, e As EventArgs) Handles AccountsCmb.EditValueChanged
        Try
            GheimatCMB.SelectedIndex = 0
            If AccountCode > 0 Then
                Dim pa As New PersonAccount(AccountCode, 0L, False)
                NameBox.Text = pa.Title
                ' The account's own price level is applied only to the two sale invoice types;
                ' other types stay on level 0.
                If Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2 Or
                    Invoice.Type = InvoiceCls.InvoiveTypeCST.FromSell Then
                    GheimatCMB.SelectedIndex = pa.SalePriceNo
                End If

                If ProgramSetting.Invoice.AutoSelectVisitor2 Then
                    Visitor2CMB.EditValue = pa.Visitor2SysCode
                End If

                If ProgramSetting.Invoice.AutoSelectVisitor1 Then
                    VisitorCMB.EditValue = pa.Visitor1SysCode
                End If

                AccountRemainTXT.Text = Format(pa.Remain(), "c")
                AccountCheckRemainTxt.Text = Format(pa.CheckRemain(), "c")
                PersonCommentTXT.EditValue = pa.Comment
                ShippCommentBox.EditValue = pa.ShippComment
                ' Branch choices are rebuilt for each account, so branches from the previous
                ' customer do not stay listed.
                SetBranchCmb(pa.BranchList())
                CommercialBox.EditValue = pa.CommercialTitle
            Else
                AccountRemainTXT.Text = 0
                AccountCheckRemainTxt.Text = 0
                PersonCommentTXT.EditValue = ""
                NameBox.Text = ""
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
            NameBox.Text = ""
            AccountRemainTXT.Text = 0
            AccountCheckRemainTxt.Text = 0
            PersonCommentTXT.EditValue = ""
            AccountCode = 0
        End Try
    End Sub

    Public Sub RePrice()
        ' Fee is taken from Choose below with the selected index + 1. Index 0 maps to SalePrice1
        ' and index 4 to SalePrice5.
        Try
            Dim gc As GoodCls = Nothing
            ' Rows that IsRowFilled rejects, such as the blank entry row, keep their Fee.
            For Each row As DataRow In Invoice.InvoiceBody.Rows
                If IsRowFilled(Nothing, row) Then
                    gc = New GoodCls(RowGoodCode(Nothing, row))
                    row("Fee") = Choose(GheimatCMB.SelectedIndex + 1, gc.SalePrice1, gc.SalePrice2, gc.SalePrice3, gc.SalePrice4, gc.SalePrice5)
                End If
            Next
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
        Finally
            ' Runs in Finally, so totals and tax are recomputed even when a row fails partway and
            ' only some Fees have changed.
            FillTotalBox()
            FillMaliatAmountBox()
        End Try

    End Sub

    Private Sub VisitorCMB_KeyUp(sender As Object, e As KeyEventArgs) Handles VisitorCMB.KeyUp
        ' Delete combined with a held modifier key clears the stored code, so the combo text and
        ' the code saved by FillInvoiceItems no longer match.
        If e.KeyCode = Keys.Delete And e.Modifiers Then VisitorAccountCode = 0
    End Sub

    Private Sub Visitor2CMB_KeyUp(sender As Object, e As KeyEventArgs) Handles Visitor2CMB.KeyUp
        If e.KeyCode = Keys.Delete And e.Modifiers Then VisitorAccountCode2 = 0
    End Sub

    Private Sub ProjectCmb_KeyUp(sender As Object, e As KeyEventArgs) Handles ProjectCmb.KeyUp
        If e.KeyCode = Keys.Delete And e.Modifiers Then ProjectID = 0
    End Sub

    Private Sub driverCMB_KeyUp(sender As Object, e As KeyEventArgs) Handles DriverCMB.KeyUp
        If e.KeyCode = Keys.Delete And e.Modifiers Then DriverAccountCode = 0
    End Sub

    Private Sub DistributorCMB_KeyUp(sender As Object, e As KeyEventArgs) Handles DistributorCMB.KeyUp
        If e.KeyCode = Keys.Delete And e.Modifiers Then DistributorAccountCode = 0
    End Sub

    Private Sub SettlementTypeCMB_KeyUp(sender As Object, e As KeyEventArgs) Handles SettlementTypeCMB.KeyUp
        If e.KeyCode = Keys.Delete And e.Modifiers Then SettlementAccountCode = 0
    End Sub

    ''' <summary>
    ''' Each cost row may be at most its configured percent of the goods total. For example, with a
    ''' total of 1,000,000 and a percent of 5, the cap is 50,000, so a 60,000 row is reported. Every
    ''' failing row is gathered into one message before returning False.
    ''' </summary>
    Private Function IsValidInvoiceCost() As Boolean
        Dim Msg As String = ""
        Dim Total As Double = CDbl(KalaTotalTXT.Text)
        For Each row As DataRow In Invoice.InvoiceCost.Rows
            Dim Percent = InvoiceBenefitAndCost.GetPercent(row("SysCode")) / 100
            Dim MaxAmount As Decimal = (Percent * Total)
            ' A null Amount counts as 0, so an empty cost row always passes.
            Dim rowAmount As Decimal = DataTools.NullFilter(row("Amount"), 0)
            If Decimal.Compare(rowAmount, MaxAmount) > 0 Then
                Msg &= String.Format(My.Resources.ValidateInvoiceCostErr, row("Title"), Format(MaxAmount, "c")) & Environment.NewLine
            End If
        Next
        If Not Msg = "" Then
            MyErrorMsgBox(Msg, Nothing, "")
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' اعتبار سنجی اولیه
    ''' </summary>
    Private Function IsValidate() As Boolean
        Try
            ' Null values are stripped before any check reads the invoice.
            Invoice.RemoveNullValues()
            If Not MYDate.IsitShamsiDate(DateBox.ShamsiDate, True) Then Return False
            ' The checks in this If/ElseIf chain run in order, and only the first failing one is
            ' reported. A zero-amount invoice reaches its confirmation only after the date,
            ' visitor, stock-count, fiscal-year, period and empty-body checks have all passed.
            If ProgramSetting.Invoice.NotSelectVisitor1Error And VisitorAccountCode = 0 Then
                MyErrorMsgBox(My.Resources.Invoice_Visitor1NotSelectedErr, Nothing, "")
                Return False
            ElseIf ProgramSetting.Invoice.NotSelectVisitor2Error And VisitorAccountCode2 = 0 Then
                MyErrorMsgBox(My.Resources.Invoice_Visitor2NotSelectedErr, Nothing, "")
                Return False
            ElseIf WarehouseCountingCls.IsExistsAfterDate(Invoice.DateAndTime) Then
                If Invoice.InvoiceSerial = 0 Then
                    MyErrorMsgBox(My.Resources.InvoiceBeforeWarehouseCountingCreateErr, Nothing, "")
                Else
                    MyErrorMsgBox(My.Resources.InvoiceBeforeWarehouseCountingEditErr, Nothing, "")
                End If
                Return False
            ElseIf Not AppVar.IsAvtiveFiscalYear Then
                ' The exception is caught below, shown, and turned into False.
                Throw New EXPNotActiveFiscalYearException()
            ElseIf Not AppVar.IsDateBetweenPeriodDate(DateBox.ShamsiDate) Then
                MyErrorMsgBox(My.Resources.Setting_DateNotBetweenPeriodDate, Nothing, "")
                Return False
            ElseIf Invoice.InvoiceBody.Rows.Count = 0 Then
                MyMsgBox(My.Resources.NotAllowedEmptyFactor, MsgBoxStyle.OkOnly, "", Nothing, "")
                Return False
            ElseIf Invoice.TotalAmount = 0 And Invoice.CostAmount = 0 And Invoice.InvoiceAmount = 0 Then
                ' The default button is No, so pressing Enter rejects an invoice whose totals are
                ' all zero.
                If Not MyMsgBox(My.Resources.InvoiceZeroAmountMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "", Nothing, "") = MsgBoxResult.Yes Then
                    Return False
                End If
            End If

            ' Users in group 1 skip the cost-percentage limits; everyone else must pass
            ' IsValidInvoiceCost.
            If Not AppVar.CurrentUser.UserGroupId = 1 Then
                If Not IsValidInvoiceCost() Then Return False
            End If

            If Not IsValidInvoiceBody() Then
                MyErrorMsgBox(My.Resources.InvoiceBodyHasErrorMSG, Nothing, "")
                Return False
            End If
            ' The invoice's own validation has the final say once every form-level check has
            ' passed.
            Return Invoice.IsInvoiceValidate(False)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' بررسی لازم نبودن کد تخفیف
    ''' </summary>
    Private Function IsValidateDiscountCard() As Boolean
        Dim CustomerAccount As PersonAccount
        Try
            ' Any error while loading the account is reported and blocks the save.
            CustomerAccount = New PersonAccount(AccountCode, 0L, False)
            ' A discount-card holder (kind CardBox) cannot be saved while any amount is left
            ' without a discount card.
            If (Invoice.InvoiceAmountNoDiscountCard > 0) And (CustomerAccount.PersonKind = BelroroSetting.ProgramEnums.TitleKind.CardBox) Then
                MyMsgBox(My.Resources.NoAllowToSaveForDiscountCard, MsgBoxStyle.OkOnly, "", Nothing, "")
                Return False
            End If
            Return True
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod(), ""))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Must run before saving, since Invoice holds only what is copied here; the cost rows are then
    ''' pushed onto the invoice by InvoiceCostOnInvoiceRow.
    ''' </summary>
    Private Sub FillInvoiceItems()
        Invoice.InvoiceDate = DateBox.ShamsiDate
        Invoice.InvoiceMiladiDate = DateBox.MiladiDate
        Invoice.InvoiceNo = NumberBox.EditValue
        Invoice.CustomerName = NameBox.Text
        Invoice.Comment = CommentBox.Text
        Invoice.FK_AccountSysCode = AccountCode
        Invoice.VisitorSyscode = VisitorAccountCode
        Invoice.VisitorSyScode2 = VisitorAccountCode2

        Invoice.ProjectID = ProjectID
        Invoice.BranchTelID = BranchTelID

        Invoice.DriversSysCode = DriverAccountCode
        Invoice.SettlementSysCode = SettlementAccountCode
        Invoice.DistributorSysCode = DistributorAccountCode

        Invoice.Visitor2per = Visitor2PerBox.EditValue

        Invoice.PaymentDate = PaymentDate.ShamsiDate
        Invoice.FollowDate = FollowDate.ShamsiDate

        Invoice.BaseRate = BaseRateBox.Text

        Invoice.CurRateDef = MainRateBox.Text
        Invoice.CurrencyID = CurrencyCMB.EditValue
        ' The currency is stored both as its ID and as its position in the currency list.
        Invoice.CurNo = CurrencyCMB.ItemIndex

        ' A blank serial becomes 0; any other text must convert to an integer in Convert.ToInt32.
        Dim serial As String = IIf(InventorySerialBox.Text = "", 0, DataTools.NullFilter(InventorySerialBox.Text, 0))
        Invoice.InventorySerial = Convert.ToInt32(serial)

        Invoice.Mobile = txtMobile.EditValue
        Invoice.Address = txtAddress.EditValue
        Invoice.ZipCode = txtZipCode.EditValue
        Invoice.DeliverName = txtDeliverName.EditValue
        Invoice.Field1 = txtField1.EditValue
        Invoice.Field2 = txtField2.EditValue
        Invoice.Field3 = txtField3.EditValue
        Invoice.Field4 = txtField4.EditValue
        InvoiceCostOnInvoiceRow()
    End Sub

    ''' <summary>
    ''' Returns the grid index of the first row in view order whose good code matches, or -1 when
    ''' none matches or reading the grid fails.
    ''' </summary>
    Private Function FindGoodInTable(GoodCode As Integer) As Integer
        Dim Founded As Integer = -1
        Try
            For i = 0 To MainGridView.RowCount - 1
                If RowGoodCode(Nothing, MainGridView.GetDataRow(i)) = GoodCode Then
                    Founded = i
                    Exit For
                End If
            Next
        Catch ex As Exception

        End Try
        Return Founded
    End Function

    ''' <summary>
    ''' The focused row takes the first returned serial, and each further serial gets its own row
    ''' copied from Row. For example, with three serials, five numbered rows and no free blank row,
    ''' the extra rows are numbered 6 and 7. A Nothing result means the dialog was cancelled and
    ''' nothing changes.
    ''' </summary>
    Private Sub FillSerialNos(ByVal No As Integer, Row As DataRow)
        If Not IsColAvailable(SerialNoField, False) Then Exit Sub
        Dim dt = SerialNoForm.CustomShow(No, DataTools.NullFilter(MainGridView.GetFocusedRowCellValue(SerialNoField), ""))
        If dt Is Nothing Then Exit Sub
        Dim dr = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
        dr("SerialNo") = dt.Rows(0).Item(0)
        Dim RowNo As Integer
        For i = 1 To dt.Rows.Count - 1
            Dim Res As DataRow
            If i = 1 Then
                ' For the second serial, an existing blank entry row is reused and keeps its
                ' RowNo. Later serials always get new rows numbered on from there.
                Res = FindNewRow()
                If Res Is Nothing Then
                    Res = Invoice.InvoiceBody.NewRow
                    RowNo = Invoice.InvoiceBody.Rows.Count + 1
                Else
                    RowNo = Res("RowNo")
                End If

                Res("GoodSysCode") = RowGoodCode(Nothing, dr)
                Res("SerialNo") = DataTools.NullFilter(dt.Rows(i).Item(0), "")
                Res("RowNo") = RowNo
                FillAllSameGoodWithSerial(Res, Row)
                ' A reused row is already in the table, so only a newly created, detached row is
                ' added.
                If Res.RowState = DataRowState.Detached Then Invoice.InvoiceBody.Rows.Add(Res)
                RowNo += 1
            Else
                Res = Invoice.InvoiceBody.NewRow
                Res("GoodSysCode") = RowGoodCode(Nothing, dr)
                Res("SerialNo") = DataTools.NullFilter(dt.Rows(i).Item(0), "")
                Res("RowNo") = RowNo
                FillAllSameGoodWithSerial(Res, Row)
                Invoice.InvoiceBody.Rows.Add(Res)
                RowNo += 1
            End If
        Next
        ' Puts back a blank entry row, since the first extra serial may have used the previous
        ' one.
        MakeNewRow(True)
    End Sub

    Private Sub FillAllSameGoodWithSerial(ByRef dR As DataRow, ByVal OrginalRow As DataRow)
        dR("Unit") = OrginalRow("Unit")
        dR("UnitRate") = OrginalRow("UnitRate")
        dR("DiscountPercent") = OrginalRow("DiscountPercent")
        dR("DiscountPercent2") = OrginalRow("DiscountPercent2")
        dR("DiscountFee") = OrginalRow("DiscountFee")
        dR("VisitorFee") = OrginalRow("VisitorFee")
        dR("VisitorPer") = OrginalRow("VisitorPer")
        dR("Cost") = OrginalRow("Cost")
        dR("WeightCar") = OrginalRow("WeightCar")
        dR("WeighCarwithBar") = OrginalRow("WeighCarwithBar")
        dR("UserPrice") = OrginalRow("UserPrice")
        dR("Fee") = OrginalRow("Fee")
        dR("DateExpire") = OrginalRow("DateExpire")
        dR("Code") = OrginalRow("Code")
        dR("BarCode") = OrginalRow("BarCode")
        dR("Term") = OrginalRow("Term")
        dR("Weight") = OrginalRow("Weight")
        dR("GoodCode") = OrginalRow("GoodCode")
        dR("Color") = OrginalRow("Color")
        dR("ColorName") = OrginalRow("ColorName")
        dR("Size") = OrginalRow("Size")
        dR("SizeName") = OrginalRow("SizeName")
        dR("Visitor") = OrginalRow("Visitor")
        dR("VisitorName") = OrginalRow("VisitorName")
        dR("WareHouse") = OrginalRow("WareHouse")
        dR("WareHouseName") = OrginalRow("WareHouseName")
        dR("MaliatArzeshAfzoodeh") = OrginalRow("MaliatArzeshAfzoodeh")
        dR("Avarez") = OrginalRow("Avarez")
        ' Each serial row stands for a single unit, so its quantity is forced to 1 whatever the
        ' original row held.
        dR("Quantity") = 1
        ' A blank serial marks the row with an error; a filled one clears that same error.
        If DataTools.NullFilter(dR("SerialNo"), "") = "" Then
            AddError(My.Resources.SerialNoNotEntered, 0, dR)
        Else
            RemoveError(My.Resources.SerialNoNotEntered, 0, dR)
        End If
    End Sub

    Private Sub CheckAllRowsForError()
        ' Runs the grid's row validation on every row in turn by focusing each row and calling the
        ' handler directly. Focus is left on the last row.
        For i = 0 To MainGridView.RowCount - 1
            MainGridView.FocusedRowHandle = i
            MainGridView_ValidateRow(MainGridView, New DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs(i, MainGridView.GetRow(i)))
        Next i
    End Sub

End Class
