' Loads an invoice into the form's editors and grids, and fills the lookup lists for accounts,
' visitors, projects, branches and the per-row editors (size, visitor row, color, serial, expiry,
' price, unit, warehouse). It also manages the invoice body's rows: numbering them, appending a
' blank row, finding and focusing it, and moving focus to the next column. Setting Invoice copies
' its fields into controls and binds MainGrid and OtherGrid, and the row-editor fills read from
' CurrentGood. CrateNewInvoice and the Invoice setter share DontRefreshInvoiceNo, and the setter
' keeps CostGridHiddenWhenEmpty across loads. Option Compare Text makes string = and <>
' comparisons in this file case-insensitive.
Option Compare Text
Imports PelvaVel.PelvaVelLang
Imports PelvaVel.MySetting
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraLayout.Utils
Imports System.Reflection
Imports PelvaVel


Partial Public Class FactorForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

#Region "=========================================   Properties    ===================================================="


#Region "------------------------------------------   Invoice   ----------------------------------------"

    ''' <summary>
    ''' Records that the Invoice setter collapsed the cost grid because the cost table was empty, so
    ''' a later invoice with cost rows can restore it. A grid set to Never while this flag is False
    ''' is neither rebound nor shown by the setter.
    ''' </summary>
    Private CostGridHiddenWhenEmpty As Boolean

    Public Property Invoice As InvoiceCls
        Get
            Return _Invoice
        End Get
        Set(value As InvoiceCls)

            ' _Invoice is assigned first because the Invoice getter, used below for NewInvoiceNo,
            ' returns this field.
            _Invoice = value
            CurID = _Invoice.CurrencyID
            If _Invoice.InvoiceSerial > 0 Then
                ' A saved invoice (serial above zero) shows today's date when its Movaghat flag is
                ' set, otherwise its stored date. An unsaved invoice leaves DateBox at whatever it
                ' already shows.
                DateBox.ShamsiDate = IIf(_Invoice.Movaghat, AppVar.TodayDate, _Invoice.InvoiceDate)
                NumberBox.EditValue = _Invoice.InvoiceNo
                PaymentDate.ShamsiDate = _Invoice.PaymentDate
                FollowDate.ShamsiDate = _Invoice.FollowDate
            Else
                ' CrateNewInvoice raises DontRefreshInvoiceNo around the assignment, so the number
                ' is taken from the box rather than fetched. For example, after saving invoice 120
                ' the new one shows 121.
                If DontRefreshInvoiceNo Then
                    NumberBox.EditValue += 1
                Else
                    NumberBox.EditValue = Invoice.NewInvoiceNo
                End If
                ' Only the payment and follow dates are cleared for an unsaved invoice.
                PaymentDate.ShamsiDate = ""
                FollowDate.ShamsiDate = ""
            End If

            CurrencyNameID = _Invoice.CurrencyID
            CommentBox.Text = _Invoice.Comment
            txtMobile.EditValue = _Invoice.Mobile
            txtAddress.EditValue = _Invoice.Address
            txtDeliverName.EditValue = _Invoice.DeliverName
            txtZipCode.EditValue = _Invoice.ZipCode
            txtField1.EditValue = _Invoice.Field1
            txtField2.EditValue = _Invoice.Field2
            txtField3.EditValue = _Invoice.Field3
            txtField4.EditValue = _Invoice.Field4
            MainCurLBL.Text = Currency.MainCurSign
            CurLBL.Text = Currency.GetSign(_Invoice.CurrencyID)
            ProjectID = _Invoice.ProjectID

            ' Account, visitor, branch, driver, distributor and settlement codes and the rates are
            ' loaded only for a saved invoice. For a new invoice they keep their current values,
            ' which FocusFirstObjectForNewInvoice clears or keeps according to the program
            ' settings.
            If _Invoice.InvoiceSerial > 0 Then
                AccountCode = _Invoice.FK_AccountSysCode
                VisitorAccountCode = _Invoice.VisitorSyscode
                VisitorAccountCode2 = _Invoice.VisitorSyScode2
                BranchTelID = _Invoice.BranchTelID
                DriverAccountCode = _Invoice.DriversSysCode
                DistributorAccountCode = _Invoice.DistributorSysCode
                SettlementAccountCode = _Invoice.SettlementSysCode
                NameBox.EditValue = _Invoice.CustomerName
                BaseRateBox.Text = _Invoice.BaseRate
                MainRateBox.Text = _Invoice.CurRateDef
                CurrencyCMB.EditValue = _Invoice.CurrencyID
                ' The percentage boxes are set only when the matching visitor code is positive.
                ' Otherwise they keep their previous value.
                If _Invoice.VisitorSyscode > 0 Then
                    VisitorPerBox.EditValue = _Invoice.VisitorInfo.VisitorPer
                End If
                If _Invoice.VisitorSyScode2 > 0 Then
                    Visitor2PerBox.EditValue = _Invoice.Visitor2per
                End If

            End If
            MainGrid.DataSource = _Invoice.InvoiceBody
            ' The cost grid is hidden while an invoice has no cost rows and shown again when a
            ' later invoice has them.
            If Not OtherGridLay.Visibility = LayoutVisibility.Never OrElse CostGridHiddenWhenEmpty Then
                OtherGrid.DataSource = _Invoice.InvoiceCost
                If _Invoice.InvoiceCost.Rows.Count = 0 Then
                    OtherGridLay.Visibility = LayoutVisibility.Never
                    OtherTotalLay.Visibility = LayoutVisibility.Never
                    OtherTotalTXT.Visible = False
                    CostGridHiddenWhenEmpty = True
                ElseIf CostGridHiddenWhenEmpty Then
                    OtherGridLay.Visibility = LayoutVisibility.Always
                    OtherTotalLay.Visibility = LayoutVisibility.Always
                    OtherTotalTXT.Visible = True
                    CostGridHiddenWhenEmpty = False
                End If
            End If

            ' An invoice tied to an inventory serial locks the account selector and name box. This
            ' setter never re-enables them; FocusFirstObjectForNewInvoice does.
            If _Invoice.InventorySerial > 0 Then
                InventorySerialBox.EditValue = _Invoice.InventorySerial
                InventorySerialBox.Enabled = False
                AccountsCmb.Enabled = False
                NameBox.Enabled = False
            End If
            ' The totals are refreshed last, after every field and both grids hold the new
            ' invoice.
            FillOtherTotalBox()
            FillTotalBox()
            FillMaliatAmountBox()

        End Set
    End Property

#End Region


#Region "------------------------------------------   CRM   ----------------------------------------"

    ''' <summary>
    ''' Clears the card credit and serial boxes and replaces CRM with a new ManiBon. No card is
    ''' looked up here.
    ''' </summary>
    Private Sub FillDiscountCard()
        CardCreditBox.EditValue = Nothing
        CardSerialBox.EditValue = Nothing


        CRM = New ManiBon
    End Sub
#End Region

#End Region

#Region "============================================================================================================="


    ''' <summary>
    ''' Replaces the invoice with a new one of the same Type. DontRefreshInvoiceNo makes the setter
    ''' increment the shown number, and it is lowered afterwards so later assignments fetch
    ''' NewInvoiceNo again. MakeNewRow then gives the grid an empty row to type into.
    ''' </summary>
    Private Sub CrateNewInvoice()

        DontRefreshInvoiceNo = True
        Invoice = New InvoiceCls(Invoice.Type)
        DontRefreshInvoiceNo = False
        MakeNewRow()
    End Sub

    ''' <summary>
    ''' Prepares the form after a save. It clears the account and each visitor unless the matching
    ''' setting keeps it, and re-enables the controls the Invoice setter locks for inventory-linked
    ''' invoices. It then clears the inventory boxes and focuses the configured control, or the grid
    ''' row when none is set.
    ''' </summary>
    Private Sub FocusFirstObjectForNewInvoice()


        If Not ProgramSetting.Invoice.SavePersonAccount Then
            AccountCode = 0
        End If


        If Not ProgramSetting.Invoice.StayVisitor1AfterSave Then
            VisitorAccountCode = 0
        End If

        If Not ProgramSetting.Invoice.StayVisitor2AfterSave Then
            VisitorAccountCode2 = 0
        End If

        AccountsCmb.Enabled = True
        NameBox.Enabled = True
        InventorySerialBox.EditValue = ""
        InventoryInfoTXT.EditValue = ""
        InventoryInfoTXT.BackColor = Color.White
        If FirstControlFocusAfterInvoiceSave IsNot Nothing Then
            FirstControlFocusAfterInvoiceSave.Focus()
        Else
            FocusRow()
        End If

    End Sub
    ''' <summary>
    ''' Rebinds the account list, passing forceload to AccountsList, and puts the selected account
    ''' back after rebinding. On the first call only, it sets the display and value members and
    ''' builds the customizer. The search column comes from the SelectPersonCheckOPt setting
    ''' (default "1"): 0 gives AccountSysCode, 1 gives Title, 2 gives Code, and any other value
    ''' leaves the column name empty. Errors are shown and swallowed.
    ''' </summary>
    Private Sub SetAccountCmb(Optional forceload As Boolean = False)
        Try
            Dim colname As String = ""
            ' Captured before the data source is replaced so the same account can be reapplied
            ' once the new list is bound.
            Dim SavedAccountCode As Integer = AccountCode

            AccountsCmb.Properties.DataSource = PersonAccount.AccountsList(forceload)

            If IsFirstLoad Then
                Select Case Convert.ToInt32(PelvaVel.MySetting.SqlGetSetting("Program.Invoice.SelectPersonCheckOPt", "1", PelvaVel.MySetting.SettingType.General, Nothing))
                    Case 0
                        colname = "AccountSysCode"
                    Case 1
                        colname = "Title"
                    Case 2
                        colname = "Code"
                End Select

                AccountsCmb.Properties.DisplayMember = "Title"
                AccountsCmb.Properties.ValueMember = "AccountSysCode"
                AccountLC = New Customizer.GridLookUpEditCustomizer(AccountsCmb, colname, False)
                ' The customizer's saved layout is loaded before its default settings are applied.
                AccountLC.LoadLayout("FactorAccountCMBLoockupGrid")
                AccountLC.SetDefaultSettings()
                IsFirstLoad = False
            End If


            If Invoice.InvoiceSerial > 0 And IsFirstLoad Then
                AccountCode = Invoice.FK_AccountSysCode
            Else
                AccountCode = SavedAccountCode
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' Binds the visitor list and attaches a customizer whose prefix event is handled by
    ''' CustomizerMNG. With an empty list the combo is left as it was. The customizer is also kept
    ''' in the combo's Tag.
    ''' </summary>
    Private Sub SetVisitorCmb()
        Dim dt As DataTable = InvoiceCls.VisitorsList(False)

        If dt.Rows.Count <> 0 Then
            VisitorCMB.Properties.DataSource = dt
            VisitorLC = New Customizer.LookUpEditCustomizer(VisitorCMB, "Title", True)
            AddHandler VisitorLC.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            VisitorCMB.Tag = VisitorLC

            VisitorCMB.Properties.ShowFooter = False
            VisitorCMB.Properties.ShowHeader = False
        End If
    End Sub

    ''' <summary>
    ''' Same binding as SetVisitorCmb for the second visitor combo, without storing the customizer
    ''' in Tag.
    ''' </summary>
    Private Sub SetVisitor2Cmb()
        Dim dt As DataTable = InvoiceCls.VisitorsList(False)

        If dt.Rows.Count <> 0 Then
            Visitor2CMB.Properties.DataSource = dt
            Visitor2LC = New Customizer.LookUpEditCustomizer(Visitor2CMB, "Title", True)
            AddHandler Visitor2LC.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            Visitor2CMB.Properties.ShowFooter = False
            Visitor2CMB.Properties.ShowHeader = False
        End If
    End Sub

    ''' <summary>
    ''' Binds active projects only when at least one exists. Otherwise the previous data source
    ''' stays.
    ''' </summary>
    Private Sub SetProjectCmb()
        Dim projecttable As DataTable = ProjectFrm.ActiveProjectList(False)
        If projecttable.Rows.Count <> 0 Then
            ProjectCmb.Properties.DataSource = projecttable
        End If
    End Sub

    ''' <summary>
    ''' Binds the given branch table and its customizer only when the table has rows.
    ''' </summary>
    Private Sub SetBranchCmb(DT As DataTable)
        If DT.Rows.Count <> 0 Then
            BranchCMB.Properties.DataSource = DT
            BranchLC = New Customizer.LookUpEditCustomizer(BranchCMB, "BranchName", True)
            AddHandler BranchLC.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
            BranchCMB.Properties.ShowFooter = False
            BranchCMB.Properties.ShowHeader = False
        End If
    End Sub

    ''' <summary>
    ''' Adds the five sale-price captions in order and selects the first. Index 0 to 4 matches
    ''' SalePrice1 to SalePrice5, and FillPrice uses SelectedIndex as its default entry. Items are
    ''' appended without clearing, so a second call would duplicate them.
    ''' </summary>
    Private Sub SetGheimatCMB()
        GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice1str)
        GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice2str)
        GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice3str)
        GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice4str)
        GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice5str)
        GheimatCMB.Text = ProgramSetting.GoodsPrices.SalePrice1str

    End Sub


#End Region

#Region "***************************************       Transfer  Invoice         ***********************************"
    ''' <summary>
    ''' Fills the size editor from the current good. The column takes focus only when the good has
    ''' more than one size, so FocuseNextCol skips it for zero or one size.
    ''' </summary>
    Private Sub FillSize()
        Dim dt1 As DataTable = CurrentGood.SizeList

        SizeCmbEditor.Fill(dt1, "Title", "SysCode")

        MainGridView.Columns("SizeName").OptionsColumn.AllowFocus = dt1.Rows.Count > 1
    End Sub

    Private Sub FillVisitorRow()
        Dim dt1 As DataTable = CurrentGood.VisitorRowList

        VisitorRowCmbEditor.Fill(dt1, "Title", "SysCode")

        MainGridView.Columns("VisitorName").OptionsColumn.AllowFocus = dt1.Rows.Count > 1
    End Sub

    ''' <summary>
    ''' PostEditor commits the new visitor to the row before its Visitor cell is read, so the fee
    ''' and percent come from the newly chosen visitor. The percent is stored as a fraction: 5
    ''' becomes 0.05. Invoice types other than Sell2 and FromSell leave both fields unchanged.
    ''' </summary>
    Private Sub VisitorRowCmbEditor_EditValueChanged() Handles VisitorRowCmbEditor.EditValueChanged
        Dim dr As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
        MainGridView.PostEditor()
        Select Case Invoice.Type
            Case InvoiceCls.InvoiveTypeCST.Sell2
                CurrentGood.GetPerAndFeeVisitorRow(InvoiceCls.InvoiveTypeCST.Sell2, CInt(MainGridView.GetFocusedRowCellValue("Visitor")))
                dr("VisitorFee") = CurrentGood.VisitorRowFee
                dr("VisitorPer") = CurrentGood.VisitorRowPer / 100
            Case InvoiceCls.InvoiveTypeCST.FromSell
                CurrentGood.GetPerAndFeeVisitorRow(InvoiceCls.InvoiveTypeCST.FromSell, CInt(MainGridView.GetFocusedRowCellValue("Visitor")))
                dr("VisitorFee") = CurrentGood.VisitorRowFee
                dr("VisitorPer") = CurrentGood.VisitorRowPer / 100
        End Select
    End Sub

    ''' <summary>
    ''' Same rule as FillSize: the color column is focusable only with more than one color.
    ''' </summary>
    Private Sub FillColor()
        Dim dt1 As DataTable = CurrentGood.ColorList

        ColorCmbEditor.Fill(dt1, "Title", "SysCode")

        MainGridView.Columns("ColorName").OptionsColumn.AllowFocus = dt1.Rows.Count > 1
    End Sub

    ''' <summary>
    ''' A good that does not track serial numbers gets an empty serial list. Otherwise its serial
    ''' list is loaded, using "title" as both display and value.
    ''' </summary>
    Private Sub FillSerialNo()
        If Not CurrentGood.SerialNo Then

            SerialCmbEditor.Fill(Nothing, "title", "title")
        Else
            Dim dt As DataTable = _CurrentGood.SerialNoList

            SerialCmbEditor.Fill(dt, "title", "title")
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as FillSerialNo for expiry dates.
    ''' </summary>
    Private Sub FillDateExpire()
        If Not CurrentGood.DateExpire Then
            DateExpireEditor.Fill(Nothing, "title", "title")
        Else
            Dim dt As DataTable = _CurrentGood.DateExpireList

            DateExpireEditor.Fill(dt, "title", "title")
        End If
    End Sub

#End Region

#Region "----------------------------------------   State Control   ------------------------------------"


    ''' <summary>
    ''' Binds the full part-code list to the code combo; RefreshGoods calls it when that column is
    ''' visible and the setting asks for a combo.
    ''' </summary>
    Private Sub FillCodeCmb()
        Dim dt As DataTable = GoodCls.CodeList
        codecmbeditor.DataSource = dt


    End Sub

#End Region

    Private Sub FillPrice()
        Dim price(0) As ItemValues
        ' Static means this value is computed on the first call and reused for the life of the
        ' form, so later policy or POS setting changes are not seen here.
        Static OfferLastBuyFee As Boolean = CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Good_BuyPrice, True) And
                                              Not ProgramSetting.Invoice.UsePos
        Select Case Invoice.Type
            Case InvoiceCls.InvoiveTypeCST.Sell2, InvoiceCls.InvoiveTypeCST.FromSell


                ' Without the Kala_MultiFi feature, SalePrice1 is always offered, even when it is
                ' zero or the price-1 policy is denied. With the feature, it must be non-zero and
                ' allowed.
                If Not AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_MultiFi) Then

                    price(0).EditValue = _CurrentGood.SalePrice1
                    price(0).DisplayValue = ProgramSetting.GoodsPrices.SalePrice1str & "=" & Format(_CurrentGood.SalePrice1, "c")

                Else
                    If CurrentGood.SalePrice1 <> 0 And CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice1, True) Then
                        price(0).EditValue = _CurrentGood.SalePrice1
                        price(0).DisplayValue = ProgramSetting.GoodsPrices.SalePrice1str & "=" & Format(_CurrentGood.SalePrice1, "c")
                    End If
                End If

                ' With the feature, each further price is offered only when non-zero and allowed
                ' by its own policy, and it is placed at its own index (price n at index n-1).
                If AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_MultiFi) Then

                    If CurrentGood.SalePrice2 <> 0 And CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice2, True) Then
                        ReDim Preserve price(1)
                        price(1).EditValue = _CurrentGood.SalePrice2
                        price(1).DisplayValue = ProgramSetting.GoodsPrices.SalePrice2str & "=" & Format(_CurrentGood.SalePrice2, "c")
                    End If
                    If CurrentGood.SalePrice3 <> 0 And CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice3, True) Then
                        ReDim Preserve price(2)
                        price(2).EditValue = _CurrentGood.SalePrice3
                        price(2).DisplayValue = ProgramSetting.GoodsPrices.SalePrice3str & "=" & Format(_CurrentGood.SalePrice3, "c")
                    End If
                    If CurrentGood.SalePrice4 <> 0 And CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice4, True) Then
                        ReDim Preserve price(3)
                        price(3).EditValue = _CurrentGood.SalePrice4
                        price(3).DisplayValue = ProgramSetting.GoodsPrices.SalePrice4str & "=" & Format(_CurrentGood.SalePrice4, "c")
                    End If
                    If CurrentGood.SalePrice5 <> 0 And CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice5, True) Then
                        ReDim Preserve price(4)
                        price(4).EditValue = _CurrentGood.SalePrice5
                        price(4).DisplayValue = ProgramSetting.GoodsPrices.SalePrice5str & "=" & Format(_CurrentGood.SalePrice5, "c")
                    End If
                End If
                ' The last fee without cost is appended after the highest index present. For
                ' example, an upper bound of 4 grows to 5 and the fee goes into index 5. Its
                ' caption starts with "0=".
                If OfferLastBuyFee Then
                    ReDim Preserve price(price.GetUpperBound(0) + 1)
                    price(price.GetUpperBound(0)).EditValue = _CurrentGood.LastfeeNoCost
                    price(price.GetUpperBound(0)).DisplayValue = "0= " & Format(_CurrentGood.LastfeeNoCost, "c")
                End If

                ' Without the feature the first entry is preselected. With it, the entry matching
                ' the price chosen in GheimatCMB is preselected.
                If Not AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_MultiFi) Then

                    PriceCmbEditor.Fill(price, 0)
                Else
                    PriceCmbEditor.Fill(price, GheimatCMB.SelectedIndex)
                End If


            ' Buy, return-from-buy and transfer invoices offer only the last fee without cost.
            Case InvoiceCls.InvoiveTypeCST.Buy, InvoiceCls.InvoiveTypeCST.FromBuy, InvoiceCls.InvoiveTypeCST.TransferOut, InvoiceCls.InvoiveTypeCST.TransferIn
                price(0).EditValue = _CurrentGood.LastfeeNoCost
                price(0).DisplayValue = "0= " & Format(_CurrentGood.LastfeeNoCost, "c")

                PriceCmbEditor.Fill(price, 0)
            Case Else
                price(0).EditValue = _CurrentGood.SalePrice1
                price(0).DisplayValue = "1= " & Format(_CurrentGood.SalePrice1, "c")

                PriceCmbEditor.Fill(price, 0)

        End Select
    End Sub

    ''' <summary>
    ''' Builds the unit choices, each with a GridValue multiplier. The first unit always has 1. A
    ''' second unit is added only when UnitRate is not 1 and the good has no serial numbers. For
    ''' example, a rate of 12 shows "SecUnit = 12  FstUnit" with GridValue 12, and the Unit column
    ''' is focusable only in that case.
    ''' </summary>
    Private Sub FillUnit()
        Dim Unit(0) As ItemValues

        Unit(0).DisplayValue = _CurrentGood.FstUnit
        Unit(0).EditValue = _CurrentGood.FstUnit
        Unit(0).GridValue = 1

        If Not _CurrentGood.UnitRate = 1 And Not _CurrentGood.SerialNo Then

            ReDim Preserve Unit(1)
            Unit(1).DisplayValue = _CurrentGood.SecUnit & " = " & _CurrentGood.UnitRate.ToString & "  " & _CurrentGood.FstUnit
            Unit(1).EditValue = _CurrentGood.SecUnit
            Unit(1).GridValue = _CurrentGood.UnitRate

            MainGridView.Columns("Unit").OptionsColumn.AllowFocus = True
        Else
            MainGridView.Columns("Unit").OptionsColumn.AllowFocus = False
        End If
        ' The second unit is preselected only when SndUnitDefault is on and a second unit is offered.
        UnitCmbEditor.Fill(Unit, IIf(ProgramSetting.Invoice.SndUnitDefault And Unit.Length > 1, 1, 0))

    End Sub

    ''' <summary>
    ''' Only while the body holds exactly one row, the visitor is taken from the first visitor
    ''' linked to the good's group. A result of zero or less keeps the current visitor.
    ''' </summary>
    Private Sub FindGoodVisitor()
        If Invoice.InvoiceBody.Rows.Count = 1 Then
            Dim VisitorCode As Integer = _CurrentGood.FindFirstVisitorHasGoodGroup
            If VisitorCode > 0 Then VisitorAccountCode = VisitorCode
        End If
    End Sub

    Private Sub FillWareHouse()
        Dim dt As DataTable = GoodCls.WareHouseList(CurrentGooodCode, False)

        WareHouseCmbEditor.Fill(dt, "Title", "SysCode")
    End Sub

    ''' <summary>
    ''' Numbers rows 1 to RowCount in the grid's view order, so the numbering follows the current
    ''' sort and filter rather than the table order.
    ''' </summary>
    Private Sub SetRowNo()
        Dim RowIndex As Integer = 1
        If MainGridView.RowCount = 0 Then Exit Sub
        For RowIndex = 0 To MainGridView.RowCount - 1
            Dim viewRow As DataRowView = MainGridView.GetRow(RowIndex)
            viewRow("RowNo") = RowIndex + 1

        Next
    End Sub

    ''' <summary>
    ''' With CheckNullRow, nothing is added while any body row is still unfilled, so repeated calls
    ''' add at most one blank row. AcceptChanges marks the new row Unchanged, so it is not reported
    ''' as an added row in the table's pending changes.
    ''' </summary>
    Private Sub MakeNewRow(Optional CheckNullRow As Boolean = False)
        Dim dr As DataRow

        If CheckNullRow Then
            For Each drinvo As DataRow In Invoice.InvoiceBody.Rows

                If Not IsRowFilled(Nothing, drinvo) Then Exit Sub
            Next
        End If
        dr = Invoice.InvoiceBody.NewRow
        ' RowNo is computed before the add, so three existing rows give the new row number 4.
        dr("RowNo") = Invoice.InvoiceBody.Rows.Count + 1
        Invoice.InvoiceBody.Rows.Add(dr)
        dr.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Returns the first unfilled row in table order, or Nothing when every row is filled.
    ''' </summary>
    Private Function FindNewRow() As DataRow
        For Each dr As DataRow In Invoice.InvoiceBody.Rows
            If Not IsRowFilled(Nothing, dr) Then Return dr
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Scans from the last view row upward and focuses the first unfilled row it finds. The
    ''' optional column is focused only when it is visible and editable. If no row qualifies, focus
    ''' is unchanged, and any exception is swallowed.
    ''' </summary>
    Private Sub ActiveNewRow(Optional ColField As String = "")


        Try
            Dim i As Integer = MainGridView.RowCount - 1
            For R = i To 0 Step -1

                Dim viewRow As DataRowView = MainGridView.GetRow(R)

                If Not IsRowFilled(viewRow, Nothing) Then
                    MainGridView.FocusedRowHandle = R
                    If ColField <> "" Then

                        Dim Col = MainGridView.Columns(ColField)
                        If Col.Visible And Col.OptionsColumn.AllowEdit And Col.OptionsColumn.AllowEdit Then
                            MainGridView.FocusedColumn = MainGridView.Columns(ColField)
                        End If
                    End If
                    Exit For

                End If
            Next
        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' NotFocusNextCol suppresses exactly one call and is cleared when it is used. Otherwise the
    ''' method walks right from the focused column's visible index to the first column that is
    ''' focusable, not read-only and not excluded.
    ''' </summary>
    Private Sub FocuseNextCol()
        If NotFocusNextCol Then
            NotFocusNextCol = False
            Exit Sub
        End If
        Dim InValidColumns As String = ""
        Dim CI As Integer = MainGridView.FocusedColumn.VisibleIndex
        ' Leaving a column of the good group while a good is selected adds the whole group to the
        ' exclusions, so focus skips the rest of that group. Membership is a substring test on the
        ' lower-cased field names.
        If KalaFocuseGroup.Contains(MainGridView.FocusedColumn.FieldName.ToLower) And CurrentGooodCode > 0 Then InValidColumns = KalaFocuseGroup
        InValidColumns &= FocusException
        Do While True

            CI += 1
            ' Past the end of the row, the walk wraps to index 0 of the next row and drops all
            ' exclusions. On the last row it stops without moving.
            If CI > MainGridView.Columns.Count Then

                If MainGridView.FocusedRowHandle < MainGridView.RowCount - 1 Then
                    CI = 0
                    MainGridView.FocusedRowHandle += 1
                    InValidColumns = ""
                Else
                    Exit Do
                End If

            End If

            Dim c As DevExpress.XtraGrid.Columns.GridColumn = MainGridView.GetVisibleColumn(CI)
            If c Is Nothing Then Continue Do
            ' While no good is chosen (CurrentGooodCode is 0), only good-group columns are
            ' eligible, so the cursor cannot leave the good selection.
            If c.OptionsColumn.AllowFocus And Not c.OptionsColumn.ReadOnly _
                And Not InValidColumns.Contains(c.FieldName.ToLower) _
                And (CurrentGooodCode <> 0 Or KalaFocuseGroup.Contains(c.FieldName.ToLower)) Then
                MainGridView.FocusedColumn = c
                Exit Do
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Refills the part-code combo when its column is visible and the setting asks for it. It then
    ''' rebinds the goods lookup by invoice type; types not listed keep their previous source. Only
    ''' the sell and transfer list honours forceload. Unless NoPopulate is set, the lookup's columns
    ''' are regenerated and a customizer is built. Its focus field is read from a setting keyed by
    ''' form name and invoice type, defaulting to Title. Errors are shown and swallowed.
    ''' </summary>
    Private Sub RefreshGoods(Optional NoPopulate As Boolean = False, Optional forceload As Boolean = False)
        If Not GoodPartCodeField = "" AndAlso MainGridView.Columns(GoodPartCodeField).Visible Then
            If ProgramSetting.Invoice.UseComboForGoodsPartNo Then FillCodeCmb()

        End If
        Dim bs As New BindingSource
        Select Case Invoice.Type

            Case InvoiceCls.InvoiveTypeCST.Buy, InvoiceCls.InvoiveTypeCST.FromBuy
                bs.DataSource = GoodCls.ListForBuyInvoice(0, 0, False, 0)
                GoodCmbEditor.DataSource = bs
            Case InvoiceCls.InvoiveTypeCST.Sell2, InvoiceCls.InvoiveTypeCST.FromSell, InvoiceCls.InvoiveTypeCST.TransferOut, InvoiceCls.InvoiveTypeCST.TransferIn
                bs.DataSource = GoodCls.ListForSellInvoice(0, 0, False, 0, forceload)
                GoodCmbEditor.DataSource = bs
        End Select
        If Not NoPopulate Then
            GoodCmbEditor.View.PopulateColumns()
            Try
                Dim FocusField As String = CStr(MySetting.SqlGetSetting("Interface." & Me.Name & Invoice.Type.ToString & "goodcmbfocusfield" _
                                    , "Title", PelvaVel.MySetting.SettingType.General, Nothing))
                Goodslc = New Customizer.GridLookUpEditRepositoryCustomizer(GoodCmbEditor, FocusField)
                Goodslc.LoadLayout("factorgoodcmbloockupgrid")
                Goodslc.SetDefaultSettings()

            Catch ex As Exception
                MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
            End Try
        End If
    End Sub

End Class
