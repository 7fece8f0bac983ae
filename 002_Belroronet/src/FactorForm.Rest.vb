Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraLayout.Utils

''' <summary>
''' The members of the invoice form that its other pieces call and no piece holds: opening the
''' form, the totals, the grid's column roles, row checks, the settlement buttons and the ribbon
''' and form events.
''' </summary>
Partial Public Class FactorForm

#Region "Open"
    ''' <summary>
    ''' A new invoice of the given type; with a warehouse receipt given, the invoice is filled
    ''' from it.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal Type As InvoiceCls.InvoiveTypeCST, ByVal Inventory As InventoryCls)
        Dim F As FactorForm = Nothing
        Try
            F = New FactorForm
            F.Invoice = New InvoiceCls(Type)
            F.MdiParent = AppVar.MainMIDIForm
            F.Show()
            F.MakeNewRow()
            If Inventory IsNot Nothing Then
                F.InventorySerialBox.EditValue = Inventory.InventorySerial
                F.InventorySerialBox_ButtonClick(Nothing, Nothing)
            End If
            F.Focus()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            F?.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A stored invoice, by its serial (or by its accounting row when the serial is 0), opened
    ''' for editing.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal InvoiceSerial As Integer, ByVal DetailCode As Integer)
        Dim F As FactorForm = Nothing
        Try
            Dim Inv As New InvoiceCls(InvoiceSerial, DetailCode)
            F = New FactorForm
            F.EditMode = True
            F.Invoice = Inv
            F.MdiParent = AppVar.MainMIDIForm
            F.Show()
            F.MakeNewRow(True)
            F.Focus()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            F?.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' An invoice not saved yet, with its rows already in it, for the account given.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal Invoice As InvoiceCls, ByVal Account As Object)
        If NullFilter(Account, 0) > 0 Then Invoice.FK_AccountSysCode = Account
        CustomShow(Invoice, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' An invoice from the visitors' app that could not be settled on its own: it opens with its
    ''' rows for the user to finish, and its visit is saved with it.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal Invoice As InvoiceCls, ByVal Rows As DataRow(), ByVal Visit As DataRow)
        Dim F As FactorForm = Nothing
        Try
            If Visit IsNot Nothing Then Invoice.AndroidVisit = Visit
            F = New FactorForm
            F.Invoice = Invoice
            F.MdiParent = AppVar.MainMIDIForm
            F.Show()
            If Invoice.FK_AccountSysCode > 0 Then F.AccountCode = Invoice.FK_AccountSysCode
            F.MakeNewRow(True)
            F.Focus()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            F?.Dispose()
        End Try
    End Sub
#End Region

#Region "Totals"
    Private Sub FillTotalBox()
        If Invoice Is Nothing Then Exit Sub
        KalaTotalTXT.Text = Format(Invoice.InvoiceAmount, "#,##0.##")
        TotalItemsTXT.Text = Invoice.TotalItems.ToString
        TotalWeightTXT.Text = Invoice.TotalWeight.ToString
    End Sub

    Private Sub FillOtherTotalBox()
        If Invoice Is Nothing Then Exit Sub
        OtherTotalTXT.Text = Format(Invoice.CostAmount, "#,##0.##")
    End Sub

    Private Sub FillMaliatAmountBox()
        If Invoice Is Nothing Then Exit Sub
        MaliatAmountTXT.Text = Format(Invoice.InvoiceAmountMaliat + Invoice.InvoiceAmountAvarez, "#,##0.##")
    End Sub

    ''' <summary>
    ''' The invoice total is the goods plus the costs, so it follows either box.
    ''' </summary>
    Private Sub KalaTotalTXT_TextChanged(sender As Object, e As EventArgs) Handles KalaTotalTXT.TextChanged, OtherTotalTXT.TextChanged
        If Invoice Is Nothing Then Exit Sub
        FactorTotalTXT.Text = Format(Invoice.TotalAmount, "#,##0.##")
    End Sub
#End Region

#Region "Grid"
    ''' <summary>
    ''' Reads the column roles from the grid's layout and gives each column its editor.
    ''' </summary>
    Private Sub GridSetting()
        ' Runs again on each layout change, so the lists of the shown columns are joined to the
        ' good's change once.
        RemoveHandler GoodChangedNotNull, AddressOf FillSerialNo
        RemoveHandler GoodChangedNotNull, AddressOf FillDateExpire
        RemoveHandler GoodChangedNotNull, AddressOf FillColor
        RemoveHandler GoodChangedNotNull, AddressOf FillSize
        RemoveHandler GoodChangedNotNull, AddressOf FillVisitorRow
        For Each Col As GridColumn In MainGridView.Columns
            Select Case LCase(Col.FieldName)
                Case "barcode" : BarCodeFiled = Col.FieldName
                Case "code"
                    GoodPartCodeField = Col.FieldName
                    If ProgramSetting.Invoice.UseComboForGoodsPartNo Then Col.ColumnEdit = codecmbeditor
                Case "goodcode"
                    GoodField = Col.FieldName
                    Col.ColumnEdit = GoodCmbEditor
                Case "goodsyscode" : GoodSysCodeField = Col.FieldName
                Case "serialno"
                    SerialNoField = Col.FieldName
                    Col.ColumnEdit = SerialCmbEditor
                    If Col.Visible Then AddHandler GoodChangedNotNull, AddressOf FillSerialNo
                Case "dateexpire"
                    DateExpireField = Col.FieldName
                    Col.ColumnEdit = DateExpireEditor
                    If Col.Visible Then AddHandler GoodChangedNotNull, AddressOf FillDateExpire
                Case "unit" : Col.ColumnEdit = UnitCmbEditor
                Case "colorname"
                    Col.ColumnEdit = ColorCmbEditor
                    If Col.Visible Then AddHandler GoodChangedNotNull, AddressOf FillColor
                Case "sizename"
                    Col.ColumnEdit = SizeCmbEditor
                    If Col.Visible Then AddHandler GoodChangedNotNull, AddressOf FillSize
                Case "warehousename" : Col.ColumnEdit = WareHouseCmbEditor
                Case "visitorname"
                    Col.ColumnEdit = VisitorRowCmbEditor
                    If Col.Visible Then AddHandler GoodChangedNotNull, AddressOf FillVisitorRow
                Case "fee" : Col.ColumnEdit = PriceCmbEditor
                Case "quantity" : Col.ColumnEdit = QuantityTextEditor
                Case "discountper", "discountper2" : Col.ColumnEdit = DisPerTextEditor
            End Select
        Next
    End Sub

    ''' <summary>
    ''' The new row opens on the leftmost enterable column among barcode, part code, good and
    ''' system code.
    ''' </summary>
    Private Sub ActiveNewrowGood()
        Dim FieldName As String = ""
        Dim ColIndex As Integer = -1
        For Each Field As String In {BarCodeFiled, GoodPartCodeField, GoodField, GoodSysCodeField}
            If Field = "" Then Continue For
            Dim Col As GridColumn = MainGridView.Columns(Field)
            If Col IsNot Nothing AndAlso Col.OptionsColumn.AllowEdit AndAlso Col.OptionsColumn.AllowFocus AndAlso Col.VisibleIndex >= 0 Then
                If ColIndex < 0 OrElse Col.VisibleIndex < ColIndex Then
                    ColIndex = Col.VisibleIndex
                    FieldName = Field
                End If
            End If
        Next
        ActiveNewRow(FieldName)
    End Sub

    ''' <summary>
    ''' The body is valid when no filled row carries an error.
    ''' </summary>
    Private Function IsValidInvoiceBody() As Boolean
        CheckAllRowsForError()
        For Each DR As DataRow In Invoice.InvoiceBody.Rows
            If DR.RowState = DataRowState.Deleted Then Continue For
            If IsRowFilled(Nothing, DR) AndAlso NullFilter(DR("Error"), "") <> "" Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' A row must name a good, a positive quantity and a unit that fits its rate.
    ''' </summary>
    Private Sub MainGridView_ValidateRow(sender As Object, e As ValidateRowEventArgs) Handles MainGridView.ValidateRow
        Try
            Dim R As DataRowView = e.Row
            If R Is Nothing OrElse Not IsRowFilled(R, Nothing) Then Exit Sub
            Dim Good As GoodCls = CurrentGood
            If Good Is Nothing OrElse Good.SysCode <> R.Item("GoodSysCode") Then Good = New GoodCls(CInt(R.Item("GoodSysCode")))
            If (NullFilter(R.Item("UnitRate"), 1) = 1 And NullFilter(R.Item("Unit"), "") <> Good.FstUnit) Or (NullFilter(R.Item("UnitRate"), 1) <> 1 And NullFilter(R.Item("UnitRate"), 1) <> Good.UnitRate) Then
                AddError(My.Resources.UnitAndUnitRateNotMachedErr, 0, R.Row)
            Else
                RemoveError(My.Resources.UnitAndUnitRateNotMachedErr, 0, R.Row)
            End If
            If NullFilter(R.Item("Quantity"), 0) <= 0 Then
                AddError(My.Resources.QuantityLessThanAcceptable, 0, R.Row)
            Else
                RemoveError(My.Resources.QuantityLessThanAcceptable, 0, R.Row)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainGridView_KeyUp(sender As Object, e As KeyEventArgs) Handles MainGridView.KeyUp
        ' Delete on a filled row removes it and renumbers the rest.
        If e.KeyCode = Keys.Delete AndAlso e.Control AndAlso MainGridView.FocusedRowHandle >= 0 Then
            Dim Index As Integer = MainGridView.FocusedRowHandle
            MainGridView.DeleteRow(Index)
            SetRowNo()
            FillTotalBox()
            FillMaliatAmountBox()
            MakeNewRow(True)
        End If
    End Sub

    Private Sub MainGridView_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MainGridView.KeyPress
        ' Typing on a cell opens its editor with the key typed.
        If Char.IsLetterOrDigit(e.KeyChar) AndAlso MainGridView.ActiveEditor Is Nothing Then MainGridView.ShowEditor()
    End Sub

    Private Sub OtherGridView_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles OtherGridView.CellValueChanged
        FillOtherTotalBox()
    End Sub

    Private Sub OtherGridView_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles OtherGridView.ValidatingEditor
        ' A cost amount must be a number of zero or more.
        If OtherGridView.FocusedColumn IsNot Nothing AndAlso LCase(OtherGridView.FocusedColumn.FieldName) = "amount" Then
            If e.Value IsNot Nothing AndAlso Not (IsNumeric(e.Value) AndAlso e.Value >= 0) Then e.Valid = False
        End If
    End Sub

    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange, GridLayoutManagerCTRLOther.DataSourceChange
        ' The grids stay bound to the invoice's rows and costs.
        Cancel = True
    End Sub

    Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged
        GridSetting()
        chaingeCurGrid(CurID)
    End Sub

    Private Sub GridLayoutManagerCTRLOther_LayoutChanged() Handles GridLayoutManagerCTRLOther.LayoutChanged
        FillOtherTotalBox()
    End Sub
#End Region

#Region "Settlement"
    ''' <summary>
    ''' Saves the invoice on the customer's account.
    ''' </summary>
    Private Sub BehesabBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BehesabBtn.Click
        Settle(Function() DocTemplate.InvoiceToAccount(Invoice))
    End Sub

    ''' <summary>
    ''' Saves the invoice as paid in cash.
    ''' </summary>
    Private Sub NaghdiBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NaghdiBtn.Click
        Settle(Function() DocTemplate.InvoiceToCash(Invoice))
    End Sub

    ''' <summary>
    ''' Saves the invoice on the account and shows its accounting document for other payments.
    ''' </summary>
    Private Sub AdvanceBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AdvanceBtn.Click
        Settle(Function() DocTemplate.InvoiceToAccount(Invoice, True))
    End Sub

    ''' <summary>
    ''' Keeps the invoice as temporary: no accounting document and no stock movement yet.
    ''' </summary>
    Private Sub MovaghatBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MovaghatBtn.Click
        Settle(Function() Invoice.CreateMovaghat(), False)
    End Sub

    ''' <summary>
    ''' Saves the invoice as goods on consignment.
    ''' </summary>
    Private Sub AmaniBtn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AmaniBtn.Click
        Settle(Function() Invoice.CreateAmani(), False)
    End Sub

    Private Sub Settle(Save As Func(Of Boolean), Optional CheckInventory As Boolean = True)
        Invoice.Amani = False
        Try
            If Not IsValidate() Then
                MakeNewRow(True)
                Exit Sub
            End If
            FillInvoiceItems()
            If CheckInventory AndAlso Not IsValidateInventory() Then Exit Sub
            If Not Save() Then MakeNewRow(True)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
            MakeNewRow(True)
        End Try
    End Sub
#End Region

#Region "Ribbon"
    Private Sub CostRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles CostRbBTN.ItemClick
        ' The cost kinds are kept in their own list.
        InvoiceCostListForm.CustomShow()
    End Sub

    Private Sub CostCurRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles CostCurRbBTN.ItemClick
        ' Shows the cost grid for this invoice even when it was hidden for having no costs.
        OtherGridLay.Visibility = LayoutVisibility.Always
        OtherTotalLay.Visibility = LayoutVisibility.Always
        OtherTotalTXT.Visible = True
        OtherGrid.DataSource = Invoice.InvoiceCost
        FillOtherTotalBox()
    End Sub

    Private Sub DeleteSpecInvoiceRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles DeleteSpecInvoiceRbBTN.ItemClick
        Dim CodeInput As Object = MyInput.MyInputBox(My.Resources.GetInvoiceCode, 0, Nothing, Nothing, Nothing)
        If NullFilter(CodeInput, 0) <= 0 Then Exit Sub
        If MyMsgBox(My.Resources.DeleteMSG, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Text, "") <> MsgBoxResult.Yes Then Exit Sub
        InvoiceCls.DeleteInvoice(CInt(CodeInput), 0)
    End Sub

    Private Sub EditGoodsRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles EditGoodsRbBTN.ItemClick
        If CurrentGooodCode > 0 Then AddKalaForm.CustomShow(CurrentGooodCode)
    End Sub

    Private Sub EditLastInvoiceRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles EditLastInvoiceRbBTN.ItemClick
        If OldInvoiceNo > 0 Then CustomShow(OldInvoiceNo, 0)
    End Sub

    Private Sub EditSpecInvoiceRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles EditSpecInvoiceRbBTN.ItemClick
        Dim CodeInput As Object = MyInput.MyInputBox(My.Resources.GetInvoiceCode, 0, Nothing, Nothing, Nothing)
        If NullFilter(CodeInput, 0) > 0 Then CustomShow(CInt(CodeInput), 0)
    End Sub

    Private Sub LastInvoicePreviewRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles LastInvoicePreviewRbBTN.ItemClick
        If OldInvoiceNo > 0 Then ViewFactorForm.CustomShow(OldInvoiceNo, 0)
    End Sub

    Private Sub PrintLastInvRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PrintLastInvRbBTN.ItemClick
        If OldInvoiceNo > 0 Then PrintFactorSystem.PrintFactor(New InvoiceCls(OldInvoiceNo, 0), False, Nothing)
    End Sub

    Private Sub PrintPreviewLastInvRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PrintPreviewLastInvRbBTN.ItemClick
        If OldInvoiceNo > 0 Then PrintFactorSystem.PrintFactor(New InvoiceCls(OldInvoiceNo, 0), True, Nothing)
    End Sub

    Private Sub PrintSettingRbTS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles PrintSettingRbTS.ItemClick, LayoutManagerRbTS.ItemClick
        Try
            Dim LayoutCTRL = New GridLayoutManagerCTRL
            ' The layouts of the screen this invoice prints on once saved with its voucher.
            LayoutCTRL.GridInfoObject = PrintFactorSystem.InvoiceGim(Invoice.Type, Invoice.Amani)
            AddHandler LayoutCTRL.RP.ReportIsCreating, AddressOf RP_ReportIsCreating
            LayoutCTRL.ShowPrintLayoutManagerForm()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' The layout manager's sample report: the invoice whose serial the user types, or this one.
    ''' </summary>
    Private Sub RP_ReportIsCreating(ByVal sender As ReportPrint)
        Dim CodeInput As Object = MyInput.MyInputBox(My.Resources.GetInvoiceCode, 0, Nothing, Nothing, Nothing)
        If CodeInput Is Nothing Then Throw New PelvaVel.MyObjects.NullException()
        Dim Inv As InvoiceCls = Invoice
        Try
            If CodeInput <> 0 Then Inv = New InvoiceCls(CInt(CodeInput), 0)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        sender._PrintReportGuid = New PrintFactorSystem(Inv, sender._GIM)
    End Sub

    Private Sub FieldSettingRbTS_ItemClick(sender As Object, e As ItemClickEventArgs) Handles FieldSettingRbTS.ItemClick
        ' The header fields are chosen and ordered in their own dialog.
        TopFieldsExistyControl()
    End Sub

    Private Sub GoodsReportRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles GoodsReportRbBTN.ItemClick
        If CurrentGooodCode > 0 Then GoodCardForm.CustomShow(CurrentGooodCode)
    End Sub

    Private Sub GoodsPersonReportRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles GoodsPersonReportRbBTN.ItemClick
        If CurrentGooodCode > 0 Then GoodCardForm.CustomShow(CurrentGooodCode)
    End Sub

    Private Sub ImportExelRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ImportExelRbBTN.ItemClick
        ImportFromExelCodeBTN_ItemClick(sender, e)
    End Sub

    ''' <summary>
    ''' Takes the customer, visitors and delivery fields of the last saved invoice.
    ''' </summary>
    Private Sub InsertLastDataRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles InsertLastDataRbBTN.ItemClick
        If OldInvoiceNo <= 0 Then Exit Sub
        Try
            Dim Last As New InvoiceCls(OldInvoiceNo, 0)
            AccountCode = Last.FK_AccountSysCode
            NameBox.EditValue = Last.CustomerName
            VisitorAccountCode = Last.VisitorSyscode
            VisitorAccountCode2 = Last.VisitorSyScode2
            DriverAccountCode = Last.DriversSysCode
            DistributorAccountCode = Last.DistributorSysCode
            txtMobile.EditValue = Last.Mobile
            txtAddress.EditValue = Last.Address
            txtDeliverName.EditValue = Last.DeliverName
            txtZipCode.EditValue = Last.ZipCode
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub RefreshDataRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles RefreshDataRbBTN.ItemClick
        SetAccountCmb(True)
        RefreshGoods(False, True)
    End Sub

    Private Sub RefreshRowDataRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles RefreshRowDataRbBTN.ItemClick
        RefreshRow()
    End Sub

    ''' <summary>
    ''' Drops the changes made here: a saved invoice is read again, a new one starts empty.
    ''' </summary>
    Private Sub RestoreInvoiceRbBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles RestoreInvoiceRbBTN.ItemClick
        If Invoice.InvoiceSerial > 0 Then
            Invoice = New InvoiceCls(Invoice.InvoiceSerial, 0)
            MakeNewRow(True)
        Else
            CrateNewInvoice()
        End If
    End Sub

    Private Sub ShowSaveBtnRbTS_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles ShowSaveBtnRbTS.CheckedChanged
        SaveBTNLay.Visibility = If(ShowSaveBtnRbTS.Checked, LayoutVisibility.Always, LayoutVisibility.Never)
    End Sub

    Private Sub GoodInfoRbTS_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles GoodInfoRbTS.CheckedChanged
        GoodsInfoLay.Visibility = If(GoodInfoRbTS.Checked, LayoutVisibility.Always, LayoutVisibility.Never)
        If GoodInfoRbTS.Checked AndAlso CurrentGood IsNot Nothing Then FillGoodInfo()
    End Sub

    Private Sub GoodImageChk_CheckedChanged(sender As Object, e As ItemClickEventArgs) Handles GoodImageChk.CheckedChanged
        GoodPic.Visible = GoodImageChk.Checked
        If GoodImageChk.Checked Then ShowGoodImage()
    End Sub

    Private Sub PrintActivateChk_CheckedChanged(sender As Object, e As EventArgs) Handles PrintActivateChk.CheckedChanged
        ' The ribbon's print toggle shows the same choice.
        InvoicePrintRbTS.Checked = PrintActivateChk.Checked
    End Sub
#End Region

#Region "Form"
    Private Sub FactorForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            PublicTools.CustomizeGridApearence(MainGrid)
            Text = If(Invoice.InvoiceSerial > 0, Invoice.ToString, TypeTitle(Invoice.Type))
            ' A new invoice starts on its own date (today unless it came with one).
            If Invoice.InvoiceSerial = 0 Then DateBox.ShamsiDate = Invoice.InvoiceDate
            ' The row editors write their choice into the row's value column.
            WareHouseCmbEditor.Initialize("WareHouse", MainGridView)
            UnitCmbEditor.Initialize("UnitRate", MainGridView)
            PriceCmbEditor.Initialize("", MainGridView)
            ColorCmbEditor.Initialize("Color", MainGridView)
            SizeCmbEditor.Initialize("Size", MainGridView)
            VisitorRowCmbEditor.Initialize("Visitor", MainGridView)
            SerialCmbEditor.Initialize("", MainGridView)
            DateExpireEditor.Initialize("", MainGridView)
            GridLayoutManagerCTRL1.GridInfoObject = PrintFactorSystem.InvoiceGim(Invoice)
            GridLayoutManagerCTRL1.RestoreDefaultLayout()
            GridSetting()
            ' A good picked in a row fills the lists FillRow takes the row's unit, fee and
            ' warehouse from.
            AddHandler GoodChangedNotNull, AddressOf FillUnit
            AddHandler GoodChangedNotNull, AddressOf FillPrice
            AddHandler GoodChangedNotNull, AddressOf FillWareHouse
            SetCurrencyCmb()
            ' A new invoice takes the rates of its currency as a change of currency gives them.
            If Invoice.InvoiceSerial = 0 Then CurrencyCMB_EditValueChanged(CurrencyCMB, EventArgs.Empty)
            SetAccountCmb()
            SetVisitorCmb()
            SetVisitor2Cmb()
            SetDriversCmb()
            SetDistributorCmb()
            SetSettlementCmb()
            SetProjectCmb()
            SetWarehouseDefault()
            FillDiscountCard()
            RefreshGoods()
            LoadFormSetting()
            GoodPic.Visible = GoodImageChk.Checked
            FillOtherTotalBox()
            FillTotalBox()
            FillMaliatAmountBox()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Shared Function TypeTitle(ByVal Type As InvoiceCls.InvoiveTypeCST) As String
        Select Case Type
            Case InvoiceCls.InvoiveTypeCST.Buy : Return My.Resources.InvoiceBuyTxt
            Case InvoiceCls.InvoiveTypeCST.FromBuy : Return My.Resources.InvoiceFromBuyTxt
            Case InvoiceCls.InvoiveTypeCST.FromSell : Return My.Resources.InvoiceFromSellTxt
            Case InvoiceCls.InvoiveTypeCST.TransferIn : Return My.Resources.InvoiceTransferInTxt
            Case InvoiceCls.InvoiveTypeCST.TransferOut : Return My.Resources.InvoiceTransferOutTxt
            Case Else : Return My.Resources.InvoiceSellTxt
        End Select
    End Function

    Private Sub FactorForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' A saved invoice opened for a change keeps its customer, visitors and receipt.
        If Invoice.InvoiceSerial = 0 Then FocusFirstObjectForNewInvoice()
    End Sub

    Private Sub FactorForm_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        MainGrid.Focus()
    End Sub

    Private Sub FactorForm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ControlKeyPressed = e.Control
    End Sub

    Private Sub FactorForm_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ControlKeyPressed = False
    End Sub
#End Region

End Class
