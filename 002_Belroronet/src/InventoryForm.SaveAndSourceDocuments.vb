' Saves the form's warehouse transfer-in or transfer-out document, either final or temporary, and
' links it to a source invoice or warehouse transfer. Both save handlers run a per-type policy
' check, validate, and copy the grid rows into Inventory. Only a final save then checks the linked
' source document before saving. SaveCompleted resets the form for the next entry and prints. The
' invoice and transfer serial boxes enable and disable each other, and their lookups fill summary
' fields and color the box. The AccountCode property keeps the account lookup and the customer
' name box in sync. Option Compare Text makes string comparisons here, such as EditValue = "",
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors.ButtonsPanelControl
Imports DevExpress.Utils
Imports PelvaVel
Imports PelvaVel.myTools.DataTools
Imports Belroro.net.myTools
Imports Belroro.net.UsermanagerCls

Partial Public Class InventoryForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged


    ''' <summary>
    ''' Opens the print layout manager with the grid info for the current inventory type, and
    ''' subscribes RP_ReportIsCreating to its report-creation event so this form's handler runs for
    ''' reports built there.
    ''' </summary>
    Private Sub LayoutManagerRbTS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles LayoutManagerRbTS.ItemClick
        Try
            Dim LayoutCTRL = New GridLayoutManagerCTRL
            LayoutCTRL.GridInfoObject = PrintInventorySystem.InventoryGim(Inventory.Type)
            AddHandler LayoutCTRL.RP.ReportIsCreating, AddressOf RP_ReportIsCreating
            LayoutCTRL.ShowPrintLayoutManagerForm()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub


    Private Sub SaveRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles SaveRbBTN.ItemClick
        Try

            ' Only TransferIn and TransferOut have a policy checked here; any other inventory type
            ' goes straight to validation.
            Select Case Inventory.Type
                Case InventoryCls.InventoryTypeCST.TransferIn
                    PublicTools.CheckPolicy(PolicyEnum.Inventory_TransferIn_Add, False)
                Case InventoryCls.InventoryTypeCST.TransferOut
                    PublicTools.CheckPolicy(PolicyEnum.Inventory_TransferOut_Add, False)
            End Select

            ' IsTemp is cleared before validation and saving, so anything that reads it during
            ' IsValidate or Save sees a final save.
            Inventory.IsTemp = False
            If IsValidate() = False Then
                ' Every exit that does not reach SaveCompleted calls MakeNewRow(True), including
                ' the Catch block below.
                MakeNewRow(True)
                Return
            End If

            ' Items must be copied into Inventory before IsValidateInvoice, because that check
            ' compares Inventory.TotalItems with the linked transfer's total.
            FillInventoryItems()

            If IsValidateInvoice() = False Then
                MakeNewRow(True)
                Return
            End If

            Inventory.Save()

            SaveCompleted()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            MakeNewRow(True)

        Finally
        End Try


    End Sub
    ''' <summary>
    ''' The saved serial is kept in OldInventoryNo before CrateNewInventory runs, and the later
    ''' print and barcode steps use only that number. Printing reloads the document from its serial
    ''' as a fresh InventoryCls instead of using the form's object.
    ''' </summary>
    Private Sub SaveCompleted()
        OldInventoryNo = Inventory.InventorySerial
        LastInventoryMsgLbl.Caption = String.Format(My.Resources.Resources.TransferSaveMsg,
                                                     Inventory.InventorySerial)
        CrateNewInventory()
        Dim ttinv As New InventoryCls(OldInventoryNo)

        If InventoryPrintRbTS.Checked = True Then PrintInventorySystem.PrintInventory(ttinv, False, Nothing)

        ' In edit mode the form closes after saving. Otherwise focus returns to the first field
        ' for the next document.
        If EditMode Then Me.Close() Else FocusFirstObjectForNewInventory()
        ' Barcode printing needs both the checkbox and the licensed barcode feature.
        If BarcodePrintCHK.Checked And AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_Barcode) Then BarcodeFrm.CustomShowINV(OldInventoryNo)
    End Sub

    ''' <summary>
    ''' Temporary save differs from the final save in four ways: it uses the AddTemp policies, sets
    ''' IsTemp, skips IsValidateInvoice, and clears both source links before saving.
    ''' </summary>
    Private Sub TempSaveRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles TempSaveRbBTN.ItemClick
        Try

            Select Case Inventory.Type
                Case InventoryCls.InventoryTypeCST.TransferIn
                    PublicTools.CheckPolicy(PolicyEnum.Inventory_TransferIn_AddTemp, False)
                Case InventoryCls.InventoryTypeCST.TransferOut
                    PublicTools.CheckPolicy(PolicyEnum.Inventory_TransferOut_AddTemp, False)
            End Select

            Inventory.IsTemp = True
            If IsValidate() = False Then
                MakeNewRow(True)
                Return
            End If
            FillInventoryItems()

            ' With both links zeroed, a temporary document never claims an invoice or a transfer.
            ' Those links are only checked when a final save runs IsValidateInvoice.
            Inventory.FK_InvoiceSerial = 0
            Inventory.Fk_TransferSerial = 0
            Inventory.Save()

            SaveCompleted()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            MakeNewRow(True)
        Finally
        End Try
    End Sub

#Region "Validate"

    Private Sub InvoiceSerialBox_EditValueChanged(sender As Object, e As EventArgs) Handles InvoiceSerialBox.EditValueChanged


        ' A non-empty invoice serial disables the transfer box, which keeps the two source links
        ' exclusive. Nothing compares equal to "" in Visual Basic, so an unset value also counts
        ' as empty.
        If InvoiceSerialBox.EditValue = "" Then
            TransferSerialBox.Enabled = True
        Else
            TransferSerialBox.Enabled = False
        End If

    End Sub

    Private Sub TransferSerialBox_EditValueChanged(sender As Object, e As EventArgs) Handles TransferSerialBox.EditValueChanged

        ' For TransferOut, the invoice box is enabled only while the transfer box is empty. For
        ' any other type the invoice box stays disabled, so only a transfer can be linked.
        If Inventory.Type = InventoryCls.InventoryTypeCST.TransferOut Then
            If TransferSerialBox.EditValue = "" Then
                InvoiceSerialBox.Enabled = True
            Else
                InvoiceSerialBox.Enabled = False
            End If
        Else
            InvoiceSerialBox.Enabled = False
        End If


    End Sub

    Private Sub InvoiceSerialBox_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles InvoiceSerialBox.ButtonClick
        Try
            Dim InvoiceVersion As Integer = 0
            Dim InvoiceSerial As Integer = 0

            ' For TransferOut, when the JustImportByDocDetail policy holds and the user is not in
            ' group 1, a box that already holds a positive serial is left alone, so these users
            ' cannot re-import it.
            If Inventory.Type = InventoryCls.InventoryTypeCST.TransferOut And PublicTools.CheckPolicy(PolicyEnum.Inventory_TransferOut_JustImportByDocDetail, True) And Not AppVar.CurrentUser.UserGroupId = 1 Then
                If InvoiceSerialBox.EditValue > 0 Then Exit Sub
            End If

            ' A positive value is taken as the invoice serial. A negative value is a negated
            ' creation timestamp, so -12345 looks up the invoice created at 12345. Zero leaves
            ' InvoiceSerial at 0.
            If InvoiceSerialBox.EditValue > 0 Then InvoiceSerial = InvoiceSerialBox.EditValue
            If InvoiceSerialBox.EditValue < 0 Then InvoiceSerial = InvoiceCls.GetSerialByUnixCreateDate(InvoiceSerialBox.EditValue * -1)

            Dim inv As New InvoiceCls(InvoiceSerial, InvoiceVersion)

            ' The box is rewritten with the resolved serial and FK_InvoiceSerial is set before the
            ' type checks below, so a rejected invoice still stays linked. IsValidateInvoice
            ' repeats the type check at final save.
            InvoiceSerialBox.EditValue = inv.InvoiceSerial.ToString
            Inventory.FK_InvoiceSerial = inv.InvoiceSerial

            If Inventory.Type = InventoryCls.InventoryTypeCST.TransferOut Then
                If inv.Type = InvoiceCls.InvoiveTypeCST.Buy Or inv.Type = InvoiceCls.InvoiveTypeCST.TransferIn Or inv.Type = InvoiceCls.InvoiveTypeCST.FromSell Then
                    MyErrorMsgBox(My.Resources.NotOutInvoiceSerialErr, Nothing, "")
                    InvoiceSerialBox.BackColor = Color.FromArgb(255, 192, 192)
                    Exit Sub
                End If
                ' A new inventory (serial 0) is rejected if any inventory already references the
                ' invoice. A saved one may appear once, for itself. For example, serial 0 with 1
                ' row is rejected, while serial 57 with 1 row passes and with 2 rows is rejected.
                If (Inventory.InventoryListWithInvoiceSerial.Rows.Count > 0 And Inventory.InventorySerial = 0) Or (Inventory.InventorySerial > 0 And Inventory.InventoryListWithInvoiceSerial.Rows.Count > 1) Then
                    MyErrorMsgBox(My.Resources.InvoiceSerialIsbeforeRegister, Nothing, "")
                    InvoiceSerialBox.BackColor = Color.FromArgb(255, 192, 192)
                    Exit Sub
                End If

                InvoiceDateBox.EditValue = inv.InvoiceDate

                ' Only Sell2, FromBuy and TransferOut map to a kind label. Any other type leaves
                ' InvoiceKindBox unchanged.
                Select Case inv.Type
                    Case InvoiceCls.InvoiveTypeCST.Sell2
                        InvoiceKindBox.EditValue = My.Resources.InvoiceSellTxt
                    Case InvoiceCls.InvoiveTypeCST.FromBuy
                        InvoiceKindBox.EditValue = My.Resources.InvoiceFromBuyTxt
                    Case InvoiceCls.InvoiveTypeCST.TransferOut
                        InvoiceKindBox.EditValue = My.Resources.InvoiceTransferOutTxt
                End Select

                InvoiceTotalQTY.EditValue = inv.TotalItems
                InvoiceTotalWeight.EditValue = inv.TotalWeight

                ' Setting AccountCode sets AccountsCmb.EditValue, which can raise
                ' AccountsCMB_EditValueChanged and fill the name from the account. The next line
                ' then overwrites the name with the invoice's customer name.
                AccountCode = inv.FK_AccountSysCode
                CustomerNameBox.EditValue = inv.CustomerName

                InvoiceSerialBox.BackColor = Color.FromArgb(192, 255, 192)

                ' Auto-insert replaces every row currently in the inventory body with the
                ' invoice's rows.
                If PublicTools.CheckPolicy(PolicyEnum.Inventory_TransferOut_InsertAuto, True) Then
                    AutoCompleteRows(inv)
                End If


            End If

        Catch ex As Exception
            ' Any failure while loading the invoice marks the box red, in the same way as a
            ' rejected invoice.
            InvoiceSerialBox.BackColor = Color.FromArgb(255, 192, 192)
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' Builds one inventory row per invoice row after clearing the body. Each row first gets the
    ''' editor defaults, for which CurrentGooodCode is set so that _CurrentGood and the default
    ''' editors are read for that good. Most columns are then overwritten with the invoice's values.
    ''' DateExpire keeps its editor default, and the default quantity is replaced by the invoice
    ''' quantity.
    ''' </summary>
    Private Sub AutoCompleteRows(invoice As InvoiceCls)
        Inventory.InventoryBody.Clear()
        For Each INVRow As DataRow In invoice.InvoiceBody.Rows
            Dim dr As DataRow = Inventory.InventoryBody.NewRow
            CurrentGooodCode = INVRow("GoodSysCode")

            dr.BeginEdit()

            dr("Unit") = UnitCmbEditor.DefaultValue.EditValue
            dr("UnitRate") = UnitCmbEditor.DefaultValue.GridValue
            If dr("Quantity") Is DBNull.Value Then
                dr("Quantity") = ProgramSetting.Invoice.DefaultQuantity
            End If

            dr("SerialNo") = SerialCmbEditor.DefaultValue.EditValue
            dr("DateExpire") = DateExpireEditor.DefaultValue.EditValue
            dr("Code") = _CurrentGood.Code
            dr("BarCode") = _CurrentGood.BarCode
            dr("GoodSysCode") = _CurrentGood.SysCode
            dr("GoodCode") = _CurrentGood.SysCode
            dr("Color") = ColorCmbEditor.DefaultValue.GridValue
            dr("ColorName") = ColorCmbEditor.DefaultValue.EditValue
            dr("Size") = SizeCmbEditor.DefaultValue.GridValue
            dr("SizeName") = SizeCmbEditor.DefaultValue.EditValue
            ' When a default warehouse is selected, it fills only an empty WareHouse cell.
            ' Otherwise both warehouse columns are nulled. The invoice values below overwrite
            ' either result.
            If NullFilter(DefaultWareHouseCMB.EditValue, Nothing) IsNot Nothing Then
                If dr("WareHouse") Is DBNull.Value Then
                    dr("WareHouse") = DefaultWareHouseCMB.EditValue
                    dr("WareHouseName") = DefaultWareHouseCMB.Properties.GetDisplayText(DefaultWareHouseCMB.EditValue)
                End If
            Else
                dr("WareHouse") = DBNull.Value
                dr("WareHouseName") = DBNull.Value

            End If
            dr("GoodSysCode") = INVRow("GoodSysCode")
            dr("Unit") = INVRow("Unit")
            dr("UnitRate") = INVRow("UnitRate")
            dr("Code") = INVRow("Code")
            dr("BarCode") = INVRow("BarCode")
            dr("GoodCode") = INVRow("GoodCode")
            dr("Color") = INVRow("Color")
            dr("ColorName") = INVRow("ColorName")
            dr("Size") = INVRow("Size")
            dr("SizeName") = INVRow("SizeName")
            dr("WareHouse") = INVRow("WareHouse")
            dr("WareHouseName") = INVRow("WareHouseName")
            dr("Quantity") = INVRow("Quantity")
            dr("SerialNo") = INVRow("SerialNo")
            dr("RowNo") = INVRow("RowNo")
            ' EndEdit and AcceptChanges after Add mark each row Unchanged, so RowState does not
            ' tell these rows apart from loaded ones.
            Inventory.InventoryBody.Rows.Add(dr)

            dr.EndEdit()
            dr.AcceptChanges()
        Next
    End Sub

    ''' <summary>
    ''' Runs only when the InventoryCheck setting is on; with it off, every document passes.
    ''' TransferOut needs an invoice or a transfer link, and the invoice is checked when both are
    ''' set. TransferIn passes with no link. Any other inventory type, or link values below zero,
    ''' falls through to the end without a Return and yields False.
    ''' </summary>
    Private Function IsValidateInvoice() As Boolean
        Try

            If ProgramSetting.Invoice.InventoryCheck Then
                Select Case Inventory.Type
                    Case InventoryCls.InventoryTypeCST.TransferOut
                        If Inventory.FK_InvoiceSerial = 0 And Inventory.Fk_TransferSerial = 0 Then
                            MyErrorMsgBox(My.Resources.NotInsertedInvoiceAndTransferSerial, Nothing, "")
                            Return False
                        ElseIf Inventory.FK_InvoiceSerial > 0 Then
                            Dim tInvoice As New InvoiceCls(Inventory.FK_InvoiceSerial, 0)
                            ' Buy, TransferIn and FromSell invoices bring goods in, so they cannot
                            ' back an outgoing transfer.
                            If tInvoice.Type = InvoiceCls.InvoiveTypeCST.Buy Or tInvoice.Type = InvoiceCls.InvoiveTypeCST.TransferIn Or tInvoice.Type = InvoiceCls.InvoiveTypeCST.FromSell Then
                                MyErrorMsgBox(My.Resources.NotOutInvoiceSerialErr, Nothing, "")
                                Return False
                            End If

                            If tInvoice.Movaghat Then
                                MyErrorMsgBox(My.Resources.IsmovaghatInvoiceForInventoryErr, Nothing, "")
                                Return False
                            End If

                            ' For example, an invoice already tied to inventory 40 rejects a new
                            ' document (serial 0), accepts inventory 40 and rejects inventory 41.
                            If (tInvoice.InventorySerial > 0 And Inventory.InventorySerial = 0) Or
                                (Inventory.InventorySerial > 0 And Not tInvoice.InventorySerial = Inventory.InventorySerial) Then
                                MyErrorMsgBox(My.Resources.InvoiceSerialIsbeforeRegister, Nothing, "")
                                Return False
                            End If
                            Return True
                        ElseIf Inventory.Fk_TransferSerial > 0 Then
                            Dim t As New TransferWareHoseCls(Inventory.Fk_TransferSerial)
                            If t.ISMovaghat Then
                                MyErrorMsgBox(My.Resources.IsmovaghatTransferForInventoryErr, Nothing, "")
                                Return False
                            End If

                            ' These are the same ownership rules as for invoices, applied to the
                            ' transfer's outgoing inventory serial.
                            If (t.InventoryOutSerial > 0 And Inventory.InventorySerial = 0) Or
                               (Inventory.InventorySerial > 0 And Not t.InventoryOutSerial = Inventory.InventorySerial) Then
                                MyErrorMsgBox(My.Resources.InventoryOutTransferSerialIsbeforeRegister, Nothing, "")
                                Return False
                            End If

                            ' Totals must match exactly. For example, 12 items against a transfer
                            ' of 10 is rejected.
                            If Not Inventory.TotalItems = t.TotalItems Then
                                MyErrorMsgBox(My.Resources.InventoryQtyNotSameTransferQtyErr, Nothing, "")
                                Return False
                            End If

                            Return True
                        End If
                    Case InventoryCls.InventoryTypeCST.TransferIn
                        If Not Inventory.Fk_TransferSerial = 0 Then
                            Dim t As New TransferWareHoseCls(Inventory.Fk_TransferSerial)
                            If t.ISMovaghat Then
                                MyErrorMsgBox(My.Resources.IsmovaghatTransferForInventoryErr, Nothing, "")
                                Return False
                            End If

                            ' For incoming documents the transfer's InventoryInSerial is compared,
                            ' rather than the outgoing serial.
                            If (t.InventoryInSerial > 0 And Inventory.InventorySerial = 0) Or
                               (Inventory.InventorySerial > 0 And Not t.InventoryInSerial = Inventory.InventorySerial) Then
                                MyErrorMsgBox(My.Resources.InventoryInTransferSerialIsbeforeRegister, Nothing, "")
                                Return False
                            End If

                            If Not Inventory.TotalItems = t.TotalItems Then
                                MyErrorMsgBox(My.Resources.InventoryQtyNotSameTransferQtyErr, Nothing, "")
                                Return False
                            End If

                            Return True
                        Else
                            Return True
                        End If
                End Select
            Else
                Return True
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            Return False
        End Try
    End Function


#End Region

#Region "Account"

    ''' <summary>
    ''' The SelectPersonCheckOPt setting picks the column the lookup customizer uses: 0 is
    ''' AccountSysCode, 1 (the default) is Title, and 2 is Code. Any other value leaves it Nothing.
    ''' DisplayMember itself is always Title, and the grid layout is loaded under a fixed name.
    ''' </summary>
    Private Sub SetAccountCmb()
        Try


            Dim dispMember As String = Nothing
            Select Case Convert.ToInt32(MySetting.SqlGetSetting("Program.Invoice.SelectPersonCheckOPt", "1"))
                Case 0
                    dispMember = "AccountSysCode"
                Case 1
                    dispMember = "Title"
                Case 2
                    dispMember = "Code"
            End Select

            AccountsCmb.Properties.DataSource = PersonAccount.AccountsList(False)
            AccountsCmb.Properties.DisplayMember = "Title"
            AccountsCmb.Properties.ValueMember = "AccountSysCode"
            Dim CMBC As New Customizer.GridLookUpEditCustomizer(AccountsCmb, dispMember, False)
            CMBC.LoadLayout("FactorAccountCMBLoockupGrid")
            CMBC.SetDefaultSettings()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))

        End Try
    End Sub

    ''' <summary>
    ''' The getter prefers the focused row of the lookup's popup view. With no focused row, it
    ''' returns EditValue only when that is a positive Integer, and 0 otherwise. A Long value, for
    ''' example, yields 0.
    ''' </summary>
    Property AccountCode() As Integer
        Get
            If Not Me.AccountsCmb.Properties.View.FocusedRowHandle < 0 Then
                Return AccountsCmb.Properties.View.GetFocusedRowCellValue("AccountSysCode")
            Else
                If TypeOf AccountsCmb.EditValue Is Integer Then
                    If AccountsCmb.EditValue > 0 Then
                        Return AccountsCmb.EditValue
                    End If
                Else
                    Return 0
                End If
                Return 0
            End If

        End Get
        Set(ByVal value As Integer)
            If value > 0 Then
                ' The focus is first set by key index and then replaced by LocateByValue on the
                ' AccountSysCode column. The result is mirrored into the repository view before
                ' EditValue is assigned.
                AccountsCmb.Properties.View.FocusedRowHandle = AccountsCmb.Properties.GetIndexByKeyValue(value)
                ' Look if the record in the view and select it if exists

                Dim RowIndex As Integer = AccountsCmb.Properties.View.LocateByValue(0, AccountsCmb.Properties.View.Columns("AccountSysCode"), value)
                AccountsCmb.Properties.View.SelectRow(RowIndex)
                AccountsCmb.Properties.View.FocusedRowHandle = AccountsCmb.Properties.View.LocateByValue(0, AccountsCmb.Properties.View.Columns("AccountSysCode"), value)
                RepositoryItemGridLookUpEdit1View.FocusedRowHandle = AccountsCmb.Properties.View.FocusedRowHandle

                AccountsCmb.EditValue = value
            Else
                ' Zero or a negative value clears both the selection and the focus, so the getter
                ' then returns 0.
                AccountsCmb.EditValue = Nothing
                AccountsCmb.Properties.View.FocusedRowHandle = -1
            End If

        End Set
    End Property

    ''' <summary>
    ''' Loads the transfer from the box value through CInt. A non-numeric value throws and turns the
    ''' box red in the Catch. Each type applies the same ownership rule as IsValidateInvoice, using
    ''' the out or in inventory serial, before the date, item count and weight are shown.
    ''' </summary>
    Private Sub TransferSerialBox_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles TransferSerialBox.ButtonClick

        Try
            Dim transfer As New TransferWareHoseCls(CInt(TransferSerialBox.EditValue))

            Select Case Inventory.Type
                Case InventoryCls.InventoryTypeCST.TransferOut
                    If (transfer.InventoryOutSerial > 0 And Inventory.InventorySerial = 0) Or
                        (Inventory.InventorySerial > 0 And Not Inventory.InventorySerial = transfer.InventoryOutSerial) Then
                        TransferSerialBox.BackColor = Color.FromArgb(255, 192, 192)
                        MyErrorMsgBox(My.Resources.InventoryOutTransferSerialIsbeforeRegister, Nothing, "")
                        Exit Sub
                    End If

                    ' These summary fields are filled only after the ownership check passes, and
                    ' they are left unchanged on rejection.
                    TransferDate.EditValue = transfer.TransferDate

                    TransferItems.EditValue = transfer.TotalItems()
                    TransferWeight.EditValue = transfer.TotalWeight

                    TransferSerialBox.BackColor = Color.FromArgb(192, 255, 192)
                Case InventoryCls.InventoryTypeCST.TransferIn
                    If (transfer.InventoryInSerial > 0 And Inventory.InventorySerial = 0) Or
                        (Inventory.InventorySerial > 0 And Not Inventory.InventorySerial = transfer.InventoryInSerial) Then
                        TransferSerialBox.BackColor = Color.FromArgb(255, 192, 192)
                        MyErrorMsgBox(My.Resources.InventoryInTransferSerialIsbeforeRegister, Nothing, "")
                        Exit Sub
                    End If

                    TransferDate.EditValue = transfer.TransferDate

                    TransferItems.EditValue = transfer.TotalItems()
                    TransferWeight.EditValue = transfer.TotalWeight

                    TransferSerialBox.BackColor = Color.FromArgb(192, 255, 192)

            End Select

        Catch ex As Exception
            TransferSerialBox.BackColor = Color.FromArgb(255, 192, 192)
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try


    End Sub

    ''' <summary>
    ''' Typing a customer name detaches the selected account.
    ''' </summary>
    Private Sub CustomerNameBox_Modified(sender As Object, e As EventArgs) Handles CustomerNameBox.Modified
        AccountCode = 0
    End Sub


    Private Sub AccountCMB_KeyUp(sender As Object, e As KeyEventArgs) Handles AccountsCmb.KeyUp
        ' Ctrl+Delete clears both the account and the customer name.
        If e.KeyCode = Keys.Delete And e.Modifiers = Keys.Control Then
            AccountCode = 0
            CustomerNameBox.EditValue = ""

        End If
    End Sub

    Private Sub SetWarehouseDefault()
        DefaultWareHouseCMB.Properties.DataSource = GoodCls.WareHouseList(0, False)
        ' The default warehouse code is applied only when the warehouse list has at least one row.
        If CType(DefaultWareHouseCMB.Properties.DataSource, DataTable).Rows.Count > 0 Then
            DefaultWareHouseCMB.EditValue = ProgramSetting.Invoice.WareHouseDefaultCode
        End If
    End Sub

    Private Sub AccountsCMB_EditValueChanged(sender As Object, e As EventArgs) Handles AccountsCmb.EditValueChanged

        Try


            ' The name follows AccountCode, so a focused popup row wins over EditValue. If loading
            ' the account fails, both the name and the account are cleared.
            If AccountCode > 0 Then
                Dim tAccount As New PersonAccount(AccountCode, 0, False)
                CustomerNameBox.Text = tAccount.Title
            Else
                CustomerNameBox.Text = ""
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            CustomerNameBox.Text = ""
            AccountCode = 0
        End Try
    End Sub


#End Region


End Class
