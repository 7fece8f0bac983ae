' Links an invoice to a stored inventory receipt, imports invoice lines from Excel into the grid,
' splits an invoice's lines by warehouse and runs the follow-up steps once a save completes.
' Checking an inventory serial locks the account and customer name to the receipt and rebuilds the
' invoice body from its rows, and IsValidateInventory repeats those checks with quantity and
' account matching. The Excel import and the warehouse split both work through the shared grid and
' CurrentGood state, using FillRow, MakeNewRow and ActiveNewrowGood. After a save, the serial is
' kept in OldInvoiceNo, the form moves to a new invoice, and the saved invoice is reloaded by that
' serial for printing, SMS, documents and barcodes. Option Compare Text makes string comparisons
' here case-insensitive.
Option Compare Text

Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraLayout.Customization
Imports DevExpress.Utils.Menu
Imports DevExpress.Data
Imports DevExpress.XtraEditors.Controls
Imports PelvaVel
Imports PelvaVel.DBgetDataTable
Imports PelvaVel.MySharedControls
Imports PelvaVel.MyCustomEventARgs
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraVerticalGrid
Imports DevExpress.XtraVerticalGrid.Events
Imports DevExpress.XtraBars.Navigation
Imports PelvaVel.myTools
Imports PelvaVel.MyWebserviceSms
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports PelvaVel.MySharedControls.FormInitialize
Imports PelvaVel.MySharedControls.CustomFormCls

Partial Public Class FactorForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    ''' <summary>
    ''' Holder pairing a header panel with the control that takes focus first in it and a tab-stop
    ''' flag.
    ''' </summary>
    Public Class HeaderObjectItem
        Public Panel As Panel
        Public FirstControl As Control
        Public Tabstop As Boolean
    End Class


#Region "Header section"

    ''' <summary>
    ''' The shortcut item reuses the ribbon image's click handler, passing no sender or arguments,
    ''' so both paths behave alike.
    ''' </summary>
    Private Sub ShortCutKey_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ShortCutKey.ItemClick
        Me.InvoiceRibbon.Image_Click(Nothing, Nothing)
    End Sub

#End Region


    ''' <summary>
    ''' For Buy, TransferIn and FromSell invoices, loads the receipt named by the serial box and
    ''' accepts it only if it is a TransferIn receipt, is not tied to another invoice and is not
    ''' Movaghat. Each rejection writes a message on a red background and stops. On success it
    ''' writes a summary on a green background, locks the account and name to the receipt and
    ''' refills the body. Any exception, such as Convert.ToInt32 failing on non-numeric text, is
    ''' shown as an invalid serial.
    ''' </summary>
    Private Sub InventorySerialBox_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles InventorySerialBox.ButtonClick
        Try
            If (Me.Invoice.Type = InvoiceCls.InvoiveTypeCST.Buy Or Me.Invoice.Type = InvoiceCls.InvoiveTypeCST.TransferIn Or Me.Invoice.Type = InvoiceCls.InvoiveTypeCST.FromSell) Then
                Dim Inventory = New InventoryCls(Convert.ToInt32(InventorySerialBox.EditValue))

                If Inventory.Type = InventoryCls.InventoryTypeCST.TransferIn Then
                    ' And binds tighter than Or, so this reads as (receipt linked and invoice
                    ' unsaved) or (invoice saved and linked serial differs). Examples: invoice 0
                    ' with receipt link 15 is rejected; invoice 15 with link 15 passes; invoice 15
                    ' with link 0 is rejected because 0 differs from 15.
                    If Inventory.FK_InvoiceSerial <> 0 And Me.Invoice.InvoiceSerial = 0 Or (Me.Invoice.InvoiceSerial > 0 And Inventory.FK_InvoiceSerial <> Me.Invoice.InvoiceSerial) Then
                        InventoryInfoTXT.EditValue = My.Resources.InventorySerialIsbeforeRegister
                        InventoryInfoTXT.BackColor = Color.FromArgb(255, 192, 192)
                        Exit Sub
                    ElseIf Inventory.Movaghat Then
                        InventoryInfoTXT.EditValue = My.Resources.TempInventoryCheckForInvoiceErr
                        InventoryInfoTXT.BackColor = Color.FromArgb(255, 192, 192)
                        Exit Sub
                    End If
                Else
                    InventoryInfoTXT.EditValue = My.Resources.InventorySerialNotValidErr
                    InventoryInfoTXT.BackColor = Color.FromArgb(255, 192, 192)
                    Exit Sub
                End If

                InventoryInfoTXT.EditValue = Inventory.ToStringForInvoice
                InventoryInfoTXT.BackColor = Color.FromArgb(192, 255, 192)
                ' Fixing the account and name to the receipt's values matches the account equality
                ' that IsValidateInventory checks later.
                AccountCode = Inventory.FK_AccountSysCode
                AccountsCmb.Enabled = False
                NameBox.EditValue = Inventory.CustomerName
                NameBox.Enabled = False
                FillInvoiceBodyByInventoryBody(Inventory)

            End If
        Catch ex As Exception
            InventoryInfoTXT.EditValue = My.Resources.InventorySerialNotValidErr
            InventoryInfoTXT.BackColor = Color.FromArgb(255, 192, 192)
        End Try
    End Sub

    ''' <summary>
    ''' Save-time check that returns True at once when the inventory check setting is off. For Buy,
    ''' TransferIn and FromSell invoices a serial is required, and it must pass the same receipt
    ''' rules as the serial button, plus equal item totals and equal accounts. For other invoice
    ''' types a serial is optional, and if one is set only the item totals must match. Each failure
    ''' shows its message and returns False, and an exception is reported and also returns False.
    ''' </summary>
    Private Function IsValidateInventory() As Boolean
        Try
            If ProgramSetting.Invoice.InventoryCheck = False Then
                Return True
            End If
            If (Me.Invoice.Type = InvoiceCls.InvoiveTypeCST.Buy Or Me.Invoice.Type = InvoiceCls.InvoiveTypeCST.TransferIn Or Me.Invoice.Type = InvoiceCls.InvoiveTypeCST.FromSell) Then
                If Me.Invoice.InventorySerial = 0 Then
                    MyErrorMsgBox(My.Resources.InventoryInSerialNoInsertedErr, Nothing, "")
                    Return False
                End If

                Dim Inventory = New InventoryCls(Convert.ToInt32(InventorySerialBox.EditValue))

                If Inventory.Type = InventoryCls.InventoryTypeCST.TransferIn Then
                    If Inventory.FK_InvoiceSerial <> 0 And Me.Invoice.InvoiceSerial = 0 Or (Me.Invoice.InvoiceSerial > 0 And Inventory.FK_InvoiceSerial <> Me.Invoice.InvoiceSerial) Then
                        MyErrorMsgBox(My.Resources.InventorySerialIsbeforeRegister, Nothing, "")
                        Return False
                    ElseIf Inventory.Movaghat Then
                        MyErrorMsgBox(My.Resources.TempInventoryCheckForInvoiceErr, Nothing, "")
                        Return False
                    ElseIf Me.Invoice.TotalItems <> Inventory.TotalItems Then
                        MyErrorMsgBox(My.Resources.InventoryQtyNotSameInvoiceQtyErr, Nothing, "")
                        Return False
                    ElseIf Me.Invoice.FK_AccountSysCode <> Inventory.FK_AccountSysCode Then
                        MyErrorMsgBox(My.Resources.InvoiceAccNotSameInventoryAccErr, Nothing, "")
                        Return False
                    Else
                        Return True
                    End If
                Else
                    MyErrorMsgBox(My.Resources.InventorySerialNotValidErr, Nothing, "")
                    Return False
                End If
            Else
                ' Invoice types outside the receiving group may be saved without a receipt.
                If Me.Invoice.InventorySerial = 0 Then
                    Return True
                End If

                Dim Inventory = New InventoryCls(Convert.ToInt32(InventorySerialBox.EditValue))

                If Me.Invoice.TotalItems <> Inventory.TotalItems Then
                    MyErrorMsgBox(My.Resources.InventoryQtyNotSameInvoiceQtyErr, Nothing, "")
                    Return False
                End If
                Return True
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Replaces the whole invoice body with one row per receipt row. Each row is first filled the
    ''' way a newly entered good would be: editor defaults, zeroed costs and fields read from
    ''' _CurrentGood after CurrentGooodCode is set from the receipt row. Identity, unit, colour,
    ''' size, expiry, warehouse, quantity, serial and row number are then copied from the receipt
    ''' row over those defaults.
    ''' </summary>
    Private Sub FillInvoiceBodyByInventoryBody(Inventory As InventoryCls)
        Invoice.InvoiceBody.Clear()

        For Each row As DataRow In Inventory.InventoryBody.Rows
            Dim Nrow = Me.Invoice.InvoiceBody.NewRow()
            CurrentGooodCode = row("GoodSysCode")
            Nrow.BeginEdit()
            Nrow("Unit") = Me.UnitCmbEditor.DefaultValue.EditValue
            Nrow("UnitRate") = Me.UnitCmbEditor.DefaultValue.GridValue
            ' A new DataRow holds DBNull unless its column defines a default, so the setting's
            ' default quantity fills it. The receipt quantity copied further down then replaces
            ' it.
            If Nrow("Quantity") Is DBNull.Value Then
                Nrow("Quantity") = ProgramSetting.Invoice.DefaultQuantity
            End If

            ' Sell2 and FromSell take the good's discount percent, and the buy and transfer types
            ' get zero. Any other invoice type leaves the column as created.
            Select Case Me.Invoice.Type
                Case InvoiceCls.InvoiveTypeCST.Sell2, InvoiceCls.InvoiveTypeCST.FromSell
                    Nrow("DiscountPercent") = _CurrentGood.DiscountPer
                Case InvoiceCls.InvoiveTypeCST.Buy, InvoiceCls.InvoiveTypeCST.FromBuy, InvoiceCls.InvoiveTypeCST.TransferOut, InvoiceCls.InvoiveTypeCST.TransferIn
                    Nrow("DiscountPercent") = 0
            End Select

            Nrow("WeightCar") = 0
            Nrow("WeighCarwithBar") = 0
            Nrow("DiscountPercent2") = 0
            Nrow("DiscountFee") = 0
            Nrow("VisitorFee") = 0
            Nrow("VisitorPer") = 0
            Nrow("Cost") = 0
            Nrow("IsCardDiscount") = _CurrentGood.IsCardDiscount
            Nrow("UserPrice") = _CurrentGood.UserPrice
            Nrow("Fee") = NullFilter(Me.PriceCmbEditor.DefaultValue.EditValue, 0)
            Nrow("SerialNo") = Me.SerialCmbEditor.DefaultValue.EditValue
            Nrow("DateExpire") = Me.DateExpireEditor.DefaultValue.EditValue
            Nrow("Code") = _CurrentGood.Code
            Nrow("BarCode") = _CurrentGood.BarCode
            Nrow("Term") = _CurrentGood.Term
            Nrow("Weight") = _CurrentGood.Weight
            Nrow("GoodSysCode") = _CurrentGood.SysCode
            Nrow("GoodCode") = _CurrentGood.SysCode

            Nrow("Color") = Me.ColorCmbEditor.DefaultValue.GridValue
            Nrow("ColorName") = Me.ColorCmbEditor.DefaultValue.EditValue

            Nrow("Size") = Me.SizeCmbEditor.DefaultValue.GridValue
            Nrow("SizeName") = Me.SizeCmbEditor.DefaultValue.EditValue

            Nrow("Visitor") = Me.VisitorRowCmbEditor.DefaultValue.GridValue
            Nrow("VisitorName") = Me.VisitorRowCmbEditor.DefaultValue.EditValue

            ' A chosen default warehouse fills only an empty warehouse cell, and with no default
            ' both warehouse columns are cleared. Either way the receipt's warehouse overwrites
            ' them below.
            If NullFilter(Me.DefaultWareHouseCMB.EditValue, Nothing) IsNot Nothing Then
                If Nrow("WareHouse") Is DBNull.Value Then
                    Nrow("WareHouse") = Me.DefaultWareHouseCMB.EditValue
                    Nrow("WareHouseName") = Me.DefaultWareHouseCMB.Properties.GetDisplayText(Me.DefaultWareHouseCMB.EditValue)
                End If
            Else
                Nrow("WareHouse") = DBNull.Value
                Nrow("WareHouseName") = DBNull.Value
            End If

            Nrow("MaliatArzeshAfzoodeh") = _CurrentGood.MaliatArzeshAfzoodeh
            Nrow("Avarez") = _CurrentGood.Avarez

            If Not Nrow("Visitor") Is DBNull.Value Then
                VisitorRowCmbEditor_EditValueChanged()
            End If
            ' The receipt values win over every default set above, so each invoice line mirrors
            ' the received goods and keeps the receipt's RowNo.
            Nrow("GoodSysCode") = row("GoodSysCode")
            Nrow("Unit") = row("Unit")
            Nrow("UnitRate") = row("UnitRate")
            Nrow("Code") = row("Code")
            Nrow("BarCode") = row("BarCode")
            Nrow("GoodCode") = row("GoodCode")

            Nrow("Color") = row("Color")
            Nrow("ColorName") = row("ColorName")

            Nrow("Size") = row("Size")
            Nrow("SizeName") = row("SizeName")

            Nrow("DateExpire") = row("DateExpire")
            Nrow("WareHouse") = row("WareHouse")
            Nrow("WareHouseName") = row("WareHouseName")
            Nrow("Quantity") = row("Quantity")
            Nrow("SerialNo") = row("SerialNo")
            Nrow("RowNo") = row("RowNo")

            Invoice.InvoiceBody.Rows.Add(Nrow)

            ' AcceptChanges after the add sets each row's RowState to Unchanged instead of Added.
            Nrow.EndEdit()
            Nrow.AcceptChanges()

        Next

    End Sub

    ''' <summary>
    ''' Reads a table in which column 0 is the good code, column 1 the quantity and column 2 the
    ''' fee. Rows with a null code are skipped. For each good with a positive CurrentGooodCode, the
    ''' current row is filled, a new row is made and activated, and the fee and quantity are written
    ''' to grid row RowNo-1. A failure on one row is reported and the loop goes on, and a final
    ''' MakeNewRow leaves an empty entry row.
    ''' </summary>
    Private Sub ImportFromExelCodeBTN_ItemClick(sender As Object, e As ItemClickEventArgs) Handles ImportFromExelCodeBTN.ItemClick
        Dim MyDataTable As DataTable = AddKalaFromExel.ImportInvoiceFromExel()
        Dim CustomerCreated As Boolean = False

        Try
            If MyDataTable Is Nothing Then Exit Sub
            Dim Focusedrow As DataRow = Me.MainGridView.GetDataRow(Me.MainGridView.FocusedRowHandle)
            ' Numbering continues from the focused row, or 1 when its RowNo is null. Example: a
            ' focused RowNo of 3 puts the first imported fee and quantity on row handle 2 and the
            ' next on 3.
            Dim RowNo As Integer = NullFilter(Focusedrow("RowNo"), 1)
            Dim Drv As DataRowView = Nothing
            Dim cGood As GoodCls = Nothing


            For intI = 0 To MyDataTable.Rows.Count - 1 'Sat Kala
                If Not IsDBNull(MyDataTable.Rows(intI).Item(0)) Then ' code kala
                    Try
                        cGood = New GoodCls(CStr(MyDataTable.Rows(intI).Item(0)), "")

                        CurrentGood = cGood

                        If CurrentGooodCode > 0 Then

                            NotFocusNextCol = True
                            FillRow()

                            MakeNewRow(True)
                            ActiveNewrowGood()
                            ' CurrentGood is set again after the new row is activated, and its
                            ' promotion is turned off, for this imported good.
                            CurrentGood = cGood
                            CurrentGood.HasPromotion = False

                            ' A null fee becomes 0 and a null quantity becomes 1.
                            Me.MainGridView.SetRowCellValue(RowNo - 1, "Fee", NullFilter(MyDataTable.Rows(intI).Item(2), 0))
                            Me.MainGridView.SetRowCellValue(RowNo - 1, "Quantity", NullFilter(MyDataTable.Rows(intI).Item(1), 1))
                            RowNo = RowNo + 1
                        End If

                    Catch ex As Exception
                        MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
                    End Try

                End If

            Next
            MakeNewRow(True)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' AddCustomerForm returns 0 when no customer was added, and the form then does nothing.
    ''' Otherwise the account combo is refilled before the new code is assigned to AccountCode.
    ''' </summary>
    Private Sub PersonGroup_CustomButtonClick(sender As Object, e As DevExpress.XtraBars.Docking2010.BaseButtonEventArgs) Handles PersonGroup.CustomButtonClick
        Dim newAccCode As Integer = 0
        newAccCode = AddCustomerForm.CustomShow(0)
        If newAccCode = 0 Then Exit Sub
        SetAccountCmb(False)
        AccountCode = newAccCode
    End Sub

    ''' <summary>
    ''' Splits the invoice lines by warehouse. The first group stays in this form as its body, and
    ''' each other group opens in a new invoice form of the same type, account and date through
    ''' CustomShow. Nothing happens when the warehouse list is empty.
    ''' </summary>
    Private Sub btnSeprateWarehouse_ItemClick(sender As Object, e As ItemClickEventArgs) Handles btnSeprateWarehouse.ItemClick
        Try
            If CType(Me.DefaultWareHouseCMB.Properties.DataSource, DataTable).Rows.Count = 0 Then Exit Sub
            Dim WarehouseCodes As List(Of Object) = (From x In Me.Invoice.InvoiceBody Select x.Field(Of Object)("WareHouse")).Distinct.ToList
            ' Distinct also counts DBNull as a value. Example: lines all in warehouse 4 give one
            ' code and no split, while lines in 4 and 7 give two.
            If WarehouseCodes.Count < 2 Then
                Exit Sub
            End If
            Dim InvoiceBodyDic As New Dictionary(Of String, DataTable)
            For Each WareHouse In WarehouseCodes
                If Me.WareHouse > 0 And Not WarehouseCodes Is Nothing Then
                    Dim WarehouseRows = Me.Invoice.InvoiceBody.Clone
                    Dim x = From GoodRow As DataRow In Me.Invoice.InvoiceBody Where GoodRow.Field(Of Object)("WareHouse") = Me.WareHouse
                    For Each row In x
                        WarehouseRows.ImportRow(row)
                    Next
                    InvoiceBodyDic.Add(Me.WareHouse, WarehouseRows)
                End If
            Next
            Dim IsFirstGroup = True
            For Each WareHouse In WarehouseCodes
                If Me.WareHouse > 0 And Not WarehouseCodes Is Nothing Then
                    ' The body is cleared, refilled with the group's rows, accepted, redrawn and
                    ' given a fresh entry row.
                    If IsFirstGroup Then
                        Dim dt As DataTable = InvoiceBodyDic(Me.WareHouse)
                        Me.Invoice.InvoiceBody.Rows.Clear()
                        For Each row As DataRow In dt.Rows
                            Me.Invoice.InvoiceBody.ImportRow(row)
                        Next
                        Me.Invoice.InvoiceBody.AcceptChanges()
                        Me.MainGrid.Refresh()
                        MakeNewRow(True)
                        IsFirstGroup = False
                    Else
                        ' The new InvoiceCls takes the account from the combo and the date from
                        ' DateBox, not from the saved invoice.
                        Dim Invoice = New InvoiceCls(Me.Invoice.Type)
                        Invoice.FK_AccountSysCode = Me.AccountsCmb.EditValue
                        Invoice.InvoiceDate = Me.DateBox.ShamsiDate
                        Invoice.InvoiceBody = InvoiceBodyDic(Me.WareHouse)
                        CustomShow(Invoice, Me.AccountsCmb.EditValue)
                    End If
                End If
            Next
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

#Region "Save"

    ''' <summary>
    ''' Runs after the invoice is saved. It updates last buy fees, sends a CRM transaction, and for
    ''' Android invoices marks the order as read and saves the visit linked to the new serial. It
    ''' then shows a summary, prints, starts a new invoice and sends the optional SMS, document and
    ''' barcode outputs. OldInvoiceNo is taken first because the later steps reload the saved
    ''' invoice by that serial once the form has moved on.
    ''' </summary>
    Private Async Sub Invoice_SaveCompleted(Sender As InvoiceCls) Handles _Invoice.SaveCompleted
        Me.OldInvoiceNo = Me.Invoice.InvoiceSerial
        Me.Invoice.UpdateBuyLastFee(Nothing)
        ' A sale with a card (its balance found) is sent to the loyalty card service, which logs it.
        If CRM.SaveTransaction Then Await CRM.AddTransaction(Me.Invoice)
        If Me.Invoice.IsAndroidInvoice Then
            ' The service receives the Android serial followed by a comma, encrypted with the
            ' shared key, together with the dongle code.
            VisitorAppSetting.MS.Invoice_MarkAsReadAsync(Encryption.Encrypt(String.Concat(Me.Invoice.AndroidSerialNo.ToString, ","), Encryption.EncryptionKey), VisitorAppSetting.DongleCode)
            If Me.Invoice.AndroidVisit IsNot Nothing Then
                Dim AVisitCLS = New AndroidVisitCLS(Me.Invoice.AndroidVisit, Me.Invoice.InvoiceSerial)
                AVisitCLS.Save()
            End If
        End If
        ' The total uses thousands separators, so 1250000 shows as "1,250,000", and with "#,###" a
        ' total of zero shows as an empty string.
        LastInvoiceMsgLbl.Caption = String.Format(My.Resources.InvoiceSavedMsg, Me.Invoice.InvoiceSerial, Me.Invoice.FK_DocsysCode, Format(Me.Invoice.TotalAmount, "#,###"))
        If FastPrintActiveCHK.Checked Then
            Print.FastPrint(Me.Invoice)
        End If

        CrateNewInvoice()
        FillDiscountCard()
        ' Later steps read the reloaded copy of the saved invoice, since CrateNewInvoice has run
        ' before it.
        Dim NewInvoice As New InvoiceCls(OldInvoiceNo, 0)
        If PrintActivateChk.Checked Then
            PrintFactorSystem.PrintFactor(NewInvoice, False, Nothing)
        End If

        If Me.EditMode Then
            Me.Close()
        End If

        FocusFirstObjectForNewInvoice()

        ' These steps come after the save, so a failure in them is reported without affecting the
        ' saved invoice.
        Try
            If SMSCHK.Checked Then
                ' The account code is converted to Boolean, so SMS goes out only when the account
                ' code is not zero.
                If NewInvoice.FK_AccountSysCode Then
                    Dim BadNumberList = SMSsendCls.InvoiceSMS(NewInvoice)
                    ' Numbers the SMS step rejects are joined one per line into a single warning.
                    If BadNumberList.Count > 0 Then
                        Dim BadNumbers As String = String.Empty
                        For Each i In BadNumberList
                            BadNumbers = String.Concat(BadNumbers, i.ToString, vbNewLine)
                        Next
                        MyMsgBox(String.Format(My.Resources.MobileNoProblem, BadNumbers), MsgBoxStyle.Exclamation, "", Nothing, "")
                    End If
                End If
            End If

            ' The accounting document is printed only when the invoice has one. Its code is looked
            ' up through InvoiceDocRow before it is loaded.
            If Me.DocPrintRbTS.Checked And NewInvoice.FK_DocsysCode <> 0 Then
                Dim Ricevingdoc = New InvoiceDocRow(NewInvoice.FK_DocsysCode)
                Dim Doc As New DocumentCls(Ricevingdoc.DocCode, 0)
                PrintDocumentSystem.PrintDocument(Doc, Nothing, False)
            End If

            ' Barcode printing also needs the Kala_Barcode licence feature, and with And, not
            ' AndAlso, the feature check is evaluated every time.
            If Me.BarCodePrintRbTS.Checked And NewInvoice.FK_DocsysCode <> 0 And AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_Barcode) Then
                BarcodeFrm.CustomShow(OldInvoiceNo)
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub

#End Region

End Class
