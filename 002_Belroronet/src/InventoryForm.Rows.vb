Option Compare Text

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports PelvaVel.myTools
Imports PelvaVel.MyMsg
Imports Belroro.net.UsermanagerCls

''' <summary>
''' The opening of the receipt/issue form, its current slip and good, the row tools and the
''' handlers its designer names.
''' </summary>
Partial Public Class InventoryForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Opening"
    ''' <summary>
    ''' A new receipt or issue slip; a given invoice fills the invoice serial box.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal Type As InventoryCls.InventoryTypeCST, ByVal Invoice As InvoiceCls)
        ' F is declared outside the Try so that the Catch can dispose a form that was built but
        ' failed later; it is still Nothing if the constructor itself threw.
        Dim F As InventoryForm = Nothing
        Try
            F = New InventoryForm
            ' The date box starts at the application's current date. Stored slips instead get
            ' their date from FillHeader.
            F.DateBox.ShamsiDate = AppVar.TodayDate
            ' The Inventory setter also rebinds MainGrid to this slip's body table. The rows
            ' therefore exist before the form loads and restores its layout.
            F.Inventory = New InventoryCls(Type)
            ' The grid's layout is restored when the form loads, so its grid info is set first.
            F.Initialize()
            ' Show raises Load, which restores the layout and reads the column roles, and then
            ' Shown, which places the first focus. The MDI parent must be set before that.
            F.MdiParent = AppVar.MainMIDIForm
            F.Show()
            ' CrateNewInventory replaces the slip made above with a fresh one of the same type. It
            ' rebinds the grid, shows the next number, clears the header boxes and adds the blank
            ' entry row.
            F.CrateNewInventory()
            ' The invoice serial is written only after CrateNewInventory, because that call clears
            ' InvoiceSerialBox.
            If Invoice IsNot Nothing Then F.InvoiceSerialBox.EditValue = Invoice.InvoiceSerial
            F.Focus()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            ' The null-conditional call covers the case where New InventoryForm itself threw and F
            ' is still Nothing.
            F?.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A stored slip, opened for editing.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal InventorySerial As Integer)
        Dim F As InventoryForm = Nothing
        Try
            F = New InventoryForm
            ' This slip is loaded from storage by its serial, not created by type. Its Type
            ' decides which edit policy is checked below.
            F.Inventory = New InventoryCls(InventorySerial)
            ' Only the two transfer types are checked here; other types open without a policy
            ' check. If CheckPolicy throws, the Catch disposes the form before it is shown.
            Select Case F.Inventory.Type
                Case InventoryCls.InventoryTypeCST.TransferIn
                    PublicTools.CheckPolicy(PolicyEnum.Inventory_TransferIn_Edit, False)
                Case InventoryCls.InventoryTypeCST.TransferOut
                    PublicTools.CheckPolicy(PolicyEnum.Inventory_TransferOut_Edit, False)
            End Select
            F.EditMode = True
            F.Initialize()
            F.MdiParent = AppVar.MainMIDIForm
            F.Show()
            ' FillHeader runs after Show, so Load has already restored the layout. FillHeader also
            ' calls Initialize again and recomputes the totals.
            F.FillHeader()
            ' With True, a blank entry row is added only when the loaded rows have no unfilled
            ' row, so a stored slip gets at most one extra row.
            F.MakeNewRow(True)
            F.Focus()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            F?.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Every assignment rebinds the grid to the new slip's InventoryBody, so the value must not be
    ''' Nothing.
    ''' </summary>
    Private Property Inventory As InventoryCls
        Get
            Return _Inventory
        End Get
        Set(value As InventoryCls)
            _Inventory = value
            MainGrid.DataSource = _Inventory.InventoryBody
        End Set
    End Property

    ''' <summary>
    ''' After a save, a fresh slip of the same type with the next number.
    ''' </summary>
    Private Sub CrateNewInventory()
        ' The new slip copies the old slip's Type. Because the setter rebinds the grid, the saved
        ' rows disappear from view.
        Inventory = New InventoryCls(Inventory.Type)
        NumberBox.EditValue = Inventory.NewInventoryNo
        CommentBox.EditValue = Nothing
        CustomerNameBox.EditValue = Nothing
        InvoiceSerialBox.EditValue = Nothing
        TransferSerialBox.EditValue = Nothing
        ' The order matters: Initialize, then one blank row, then totals. The totals are therefore
        ' computed on the new, empty body.
        Initialize()
        MakeNewRow(False)
        FillTotalBox()
    End Sub

    Private Sub FillHeader()
        DateBox.ShamsiDate = Inventory.InventoryDate
        NumberBox.EditValue = Inventory.InventoryNo
        CommentBox.EditValue = Inventory.Comment
        CustomerNameBox.EditValue = Inventory.CustomerName
        ' CObj makes both branches of If Object. Without it, Nothing would become Integer 0, and a
        ' driver code of 0 would select 0 in the combo instead of leaving it empty.
        DriverCMB.EditValue = If(Inventory.DriversSysCode > 0, CObj(Inventory.DriversSysCode), Nothing)
        DistributorCMB.EditValue = If(Inventory.DistributorSysCode > 0, CObj(Inventory.DistributorSysCode), Nothing)
        AccountCode = Inventory.FK_AccountSysCode
        Field1Box.EditValue = Inventory.Field1
        Field2Box.EditValue = Inventory.Field2
        Field3Box.EditValue = Inventory.Field3
        Field4Box.EditValue = Inventory.Field4
        Field5Box.EditValue = Inventory.Field5
        ' An invoice or transfer serial of 0 or less leaves its box as it is, which is empty on a
        ' freshly built form.
        If Inventory.FK_InvoiceSerial > 0 Then InvoiceSerialBox.EditValue = Inventory.FK_InvoiceSerial
        If Inventory.Fk_TransferSerial > 0 Then TransferSerialBox.EditValue = Inventory.Fk_TransferSerial
        Initialize()
        FillTotalBox()
    End Sub

    ''' <summary>
    ''' Runs from Shown. It uses the configured first control if there is one; otherwise it focuses
    ''' the grid and puts the cursor on the good column of the entry row.
    ''' </summary>
    Private Sub FocusFirstObjectForNewInventory()
        If FirstControlFocusAfterInventorySave IsNot Nothing Then
            FirstControlFocusAfterInventorySave.Focus()
        Else
            MainGrid.Focus()
            ActiveNewrowGood()
        End If
    End Sub

    Private ReadOnly Property DriverAccountCode As Integer
        Get
            ' NullFilter turns an empty combo into 0. The context menus in the handlers below
            ' receive that 0 as their account code.
            Return NullFilter(DriverCMB.EditValue, 0)
        End Get
    End Property

    Private ReadOnly Property DistributorAccountCode As Integer
        Get
            Return NullFilter(DistributorCMB.EditValue, 0)
        End Get
    End Property

    Private Sub FillTotalBox()
        ' The totals are computed by the slip; this method only copies them into the two captions.
        TotalItemsTXT.Caption = Inventory.TotalItems.ToString
        TotalWeightTXT.Caption = Inventory.TotalWeight.ToString
    End Sub

    ''' <summary>
    ''' The layout manager's sample report: the slip whose serial the user types, or an empty one.
    ''' </summary>
    Private Sub RP_ReportIsCreating(ByVal sender As ReportPrint)
        ' A cancelled input (Nothing) throws NullException, which ends report creation. An input
        ' of 0 skips loading and falls through to an empty slip of the form's type.
        Dim CodeInput As Object = MyInput.MyInputBox(My.Resources.GetInvoiceCode, 0, Nothing, Nothing, Nothing)
        If CodeInput Is Nothing Then Throw New PelvaVel.MyObjects.NullException()
        Dim Inv As InventoryCls = Nothing
        Try
            ' If loading fails, the error is shown and Inv stays Nothing, so the empty slip below
            ' is used instead.
            If CodeInput <> 0 Then Inv = New InventoryCls(CInt(CodeInput))
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        If Inv Is Nothing Then Inv = New InventoryCls(Inventory.Type)
        ' The sample report is built from the chosen slip and the layout manager's own _GIM.
        sender._PrintReportGuid = New PrintInventorySystem(Inv, sender._GIM)
    End Sub
#End Region

#Region "Current good and rows"
    Private Property CurrentGooodCode As Integer
        Get
            ' No current good reads as code 0, which matches the setter's rule that 0 or less
            ' clears it.
            If _CurrentGood Is Nothing Then Return 0 Else Return _CurrentGood.SysCode
        End Get
        Set(ByVal Value As Integer)
            ' For example, a row whose GoodSysCode is DBNull reaches here through NullFilter as 0
            ' and clears CurrentGood. Every set goes through CurrentGood, so the change events
            ' always fire.
            If Value <= 0 Then
                CurrentGood = Nothing
            Else
                CurrentGood = New GoodCls(Value)
            End If
        End Set
    End Property

    Private Property CurrentGood As GoodCls
        Get
            Return _CurrentGood
        End Get
        Set(ByVal value As GoodCls)
            _CurrentGood = value
            ' GoodChanged fires on every assignment, including Nothing and a repeat of the same
            ' good. GoodChangedNotNull fires only for a real good; GridSetting hooks FillGoodLists
            ' to that event.
            RaiseEvent GoodChanged()
            If value IsNot Nothing Then RaiseEvent GoodChangedNotNull()
        End Set
    End Property

    ''' <summary>
    ''' Writes the current good and the editors' defaults into the focused row; quantity and
    ''' warehouse are only defaulted when empty.
    ''' </summary>
    Private Sub FillRow()
        ' This needs a focused data row and a non-null _CurrentGood, because the good's Code is
        ' read below.
        Dim CurrentRow As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
        CurrentRow.BeginEdit()
        ' The unit editor's default item supplies both fields: EditValue is the unit name, and
        ' GridValue is its rate (1 for the first unit).
        CurrentRow("Unit") = UnitCmbEditor.DefaultValue.EditValue
        CurrentRow("UnitRate") = UnitCmbEditor.DefaultValue.GridValue
        ' Quantity is defaulted only when it is empty, so choosing another good for a row keeps a
        ' quantity the user already typed.
        If CurrentRow("Quantity") Is DBNull.Value Then CurrentRow("Quantity") = ProgramSetting.Invoice.DefaultQuantity
        CurrentRow("SerialNo") = SerialCmbEditor.DefaultValue.EditValue
        CurrentRow("DateExpire") = DateExpireEditor.DefaultValue.EditValue
        CurrentRow("Code") = _CurrentGood.Code
        CurrentRow("BarCode") = _CurrentGood.BarCode
        CurrentRow("GoodSysCode") = _CurrentGood.SysCode
        ' GoodCode also holds the system code. GridSetting gives that column GoodCmbEditor, which
        ' shows the good's name for this value.
        CurrentRow("GoodCode") = _CurrentGood.SysCode
        CurrentRow("Color") = ColorCmbEditor.DefaultValue.GridValue
        CurrentRow("ColorName") = ColorCmbEditor.DefaultValue.EditValue
        CurrentRow("Size") = SizeCmbEditor.DefaultValue.GridValue
        CurrentRow("SizeName") = SizeCmbEditor.DefaultValue.EditValue
        ' A warehouse is written only when a default warehouse is chosen and the row has none yet,
        ' so a warehouse the user set by hand is kept.
        If NullFilter(DefaultWareHouseCMB.EditValue, Nothing) IsNot Nothing Then
            If CurrentRow("WareHouse") Is DBNull.Value Then
                CurrentRow("WareHouse") = DefaultWareHouseCMB.EditValue
                CurrentRow("WareHouseName") = DefaultWareHouseCMB.Properties.GetDisplayText(DefaultWareHouseCMB.EditValue)
            End If
        End If
        CurrentRow.EndEdit()
        ' AcceptChanges leaves the row Unchanged, so these automatic values are not tracked as
        ' pending edits in the table.
        CurrentRow.AcceptChanges()
        If AutoEditGoodRbTS.Checked Then AddKalaForm.CustomShow(CurrentGooodCode)
        ' LastGoodCode keeps the good written most recently.
        LastGoodCode = CurrentGooodCode
    End Sub

    Public Sub RefreshRow()
        ' A negative handle means no data row is focused, so there is nothing to refresh.
        If MainGridView.FocusedRowHandle < 0 Then Exit Sub
        Dim CurrentRow As DataRow = MainGridView.GetDataRow(MainGridView.FocusedRowHandle)
        Try
            ' Reloading the good by code also raises the good-change events, which refill the row
            ' editors' lists.
            CurrentGooodCode = NullFilter(CurrentRow("GoodSysCode"), 0)
            ' A row without a good is left untouched, but the Finally block still updates the
            ' totals, because Exit Sub inside a Try runs Finally.
            If CurrentGood Is Nothing Then Exit Sub
            CurrentRow.BeginEdit()
            CurrentRow("Code") = _CurrentGood.Code
            CurrentRow("BarCode") = _CurrentGood.BarCode
            CurrentRow.EndEdit()
            CurrentRow.AcceptChanges()
            MainGridView.RefreshRow(MainGridView.FocusedRowHandle)
        Catch ex As Exception
            ' On a failure the row goes back to its last accepted values, so a half-written code
            ' or barcode is not left behind.
            CurrentRow.RejectChanges()
        Finally
            FillTotalBox()
        End Try
    End Sub

    Private Sub AddError(ErrTxt As String, Optional Handle As Integer = 0, Optional DR As DataRow = Nothing)
        ' The angle brackets make each message a separate token. For example, adding A and then B
        ' gives "<A><B>", and adding A again changes nothing.
        ErrTxt = "<" & ErrTxt & ">"
        If DR Is Nothing Then DR = MainGridView.GetDataRow(Handle)
        Dim Cur As String = NullFilter(DR("Error"), "")
        If Cur.Contains(ErrTxt) Then Exit Sub
        Cur &= ErrTxt
        DR("Error") = Cur
        ' The grid shows RowError on the row, so the stored column and the row's error must stay
        ' equal.
        DR.RowError = Cur
    End Sub

    Private Sub RemoveError(ErrTxt As String, Optional Handle As Integer = 0, Optional DR As DataRow = Nothing)
        ErrTxt = "<" & ErrTxt & ">"
        If DR Is Nothing Then DR = MainGridView.GetDataRow(Handle)
        Dim Cur As String = NullFilter(DR("Error"), "")
        If Not Cur.Contains(ErrTxt) Then Exit Sub
        ' Replace removes every copy of the token. For example, "<A><B>" minus B gives "<A>"; once
        ' the text is empty, the row no longer shows an error.
        Cur = Cur.Replace(ErrTxt, "")
        DR("Error") = Cur
        DR.RowError = Cur
    End Sub

    Private Sub FillGoodInfo()
        Try
            ' The property table is filtered by the fields that FillAsingProperty stores. Any
            ' exception, including having no current good, empties the info grid.
            GoodInfo.DataSource = CurrentGood.PropertyTable(DateExpire, WareHouse, SizeGood, ColorGood, Serial)
        Catch ex As Exception
            GoodInfo.DataSource = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Stores the expiry, warehouse, size, colour and serial that FillGoodInfo later passes to
    ''' PropertyTable.
    ''' </summary>
    Private Sub FillAsingProperty(Expire As Object, Anbar As Integer, size As Integer, color As Integer, SerialNo As String)
        DateExpire = Expire
        WareHouse = Anbar
        SizeGood = size
        ColorGood = color
        Serial = SerialNo
    End Sub

    Private Sub SetRowNo()
        ' Rows are renumbered from 1 in view order. After a deletion, the rows below move up by
        ' one number.
        For R As Integer = 0 To MainGridView.RowCount - 1
            Dim DR As DataRowView = MainGridView.GetRow(R)
            DR("RowNo") = R + 1
        Next
    End Sub

    ''' <summary>
    ''' Adds a blank row; with CheckNullRow none is added while an unfilled row exists.
    ''' </summary>
    Private Sub MakeNewRow(Optional CheckNullRow As Boolean = False)
        ' With False, a row is always added. With True, nothing is added while any row is still
        ' unfilled.
        If CheckNullRow AndAlso FindNewRow() IsNot Nothing Then Exit Sub
        Dim NewRow As DataRow = Inventory.InventoryBody.NewRow
        ' The number continues the table's count, so a body of 3 rows gets a new row numbered 4.
        NewRow("RowNo") = Inventory.InventoryBody.Rows.Count + 1
        Inventory.InventoryBody.Rows.Add(NewRow)
        ' AcceptChanges turns the added row into Unchanged, so the blank row is not counted as a
        ' pending insert.
        NewRow.AcceptChanges()
    End Sub

    Private Function FindNewRow() As DataRow
        For Each DR As DataRow In Inventory.InventoryBody.Rows
            ' The first row in table order that IsRowFilled judges unfilled is returned. Nothing
            ' means every row is filled.
            If Not IsRowFilled(Nothing, DR) Then Return DR
        Next
        Return Nothing
    End Function

    Private Sub ActiveNewRow(Optional ColField As String = "")
        Try
            ' The scan runs from the last row upward, so the lowest unfilled row gets focus.
            For R As Integer = MainGridView.RowCount - 1 To 0 Step -1
                If Not IsRowFilled(MainGridView.GetRow(R), Nothing) Then
                    MainGridView.FocusedRowHandle = R
                    ' The column is moved only when the field name is given and its column is
                    ' visible; otherwise only the row focus changes.
                    If ColField <> "" AndAlso IsColAvailable(ColField, True) Then MainGridView.FocusedColumn = MainGridView.Columns(ColField)
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The new row opens on the leftmost enterable column among barcode, part code, good and
    ''' system code.
    ''' </summary>
    Private Sub ActiveNewrowGood()
        Dim FieldName As String = ""
        Dim ColIndex As Integer = -1
        ' For example, with the barcode column at visible index 3, the good column at 1 and the
        ' part code hidden, the good column wins. Hidden columns have VisibleIndex -1 and are
        ' skipped.
        For Each Field As String In {BarCodeFiled, GoodPartCodeField, GoodField, GoodSysCodeField}
            Dim Col As GridColumn = PublicTools.FindCol(MainGridView, Field)
            If Col IsNot Nothing AndAlso Col.OptionsColumn.AllowEdit AndAlso Col.OptionsColumn.AllowFocus AndAlso Col.VisibleIndex >= 0 Then
                If ColIndex < 0 OrElse Col.VisibleIndex < ColIndex Then
                    ColIndex = Col.VisibleIndex
                    FieldName = Field
                End If
            End If
        Next
        ' If no role column can be entered, the barcode field is used. If that is empty too,
        ' ActiveNewRow focuses only the row.
        If FieldName = "" Then FieldName = BarCodeFiled
        ActiveNewRow(FieldName)
    End Sub

    Private Function IsColAvailable(ColName As String, Optional MustVisible As Boolean = False) As Boolean
        Try
            ' A missing column or any exception gives False.
            If MustVisible Then Return MainGridView.Columns(ColName).Visible
            Return MainGridView.Columns(ColName) IsNot Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Reads the column roles from the grid's layout; the good column shows the good's name and the
    ''' row editors' lists follow the current good, as in the other stock forms' rows.
    ''' </summary>
    Private Sub GridSetting()
        ' Removing the handler before adding it keeps exactly one subscription. GridSetting runs
        ' on every load and layout change, so without the removal FillGoodLists would run once per
        ' call.
        RemoveHandler GoodChangedNotNull, AddressOf FillGoodLists
        AddHandler GoodChangedNotNull, AddressOf FillGoodLists
        For Each Col As GridColumn In MainGridView.Columns
            ' Field names are matched without regard to case, and the column's own spelling is
            ' stored. Role fields are not cleared first, so a role whose column is gone keeps its
            ' old name.
            Select Case LCase(Col.FieldName)
                Case "barcode" : BarCodeFiled = Col.FieldName
                Case "code" : GoodPartCodeField = Col.FieldName
                Case "goodcode"
                    GoodField = Col.FieldName
                    Col.ColumnEdit = GoodCmbEditor
                Case "goodsyscode" : GoodSysCodeField = Col.FieldName
                Case "serialno" : SerialNoField = Col.FieldName
                Case "dateexpire" : DateExpireField = Col.FieldName
            End Select
        Next
    End Sub

    ''' <summary>
    ''' The current good's units (the first at rate 1, the second at its rate), colours, sizes,
    ''' serials and expiry dates, whose first items FillRow writes into the row.
    ''' </summary>
    Private Sub FillGoodLists()
        Dim Units(0) As ItemValues
        Units(0).DisplayValue = _CurrentGood.FstUnit : Units(0).EditValue = _CurrentGood.FstUnit : Units(0).GridValue = 1
        ' A second unit is offered only when its rate differs from 1 and the good is not
        ' serial-tracked. For example, a rate of 12 adds "SecUnit = 12  FstUnit" with GridValue
        ' 12.
        If _CurrentGood.UnitRate <> 1 And Not _CurrentGood.SerialNo Then
            ReDim Preserve Units(1)
            Units(1).DisplayValue = _CurrentGood.SecUnit & " = " & _CurrentGood.UnitRate.ToString & "  " & _CurrentGood.FstUnit
            Units(1).EditValue = _CurrentGood.SecUnit : Units(1).GridValue = _CurrentGood.UnitRate
        End If
        ' The second unit is the default only when the setting prefers it and it exists; otherwise
        ' the first unit, at index 0, is the default.
        UnitCmbEditor.Fill(Units, IIf(ProgramSetting.Invoice.SndUnitDefault And Units.Length > 1, 1, 0))
        ColorCmbEditor.Fill(_CurrentGood.ColorList, "Title", "SysCode")
        SizeCmbEditor.Fill(_CurrentGood.SizeList, "Title", "SysCode")
        ' Serial and expiry lists are filled only for goods that track them; other goods give the
        ' editors Nothing.
        SerialCmbEditor.Fill(If(_CurrentGood.SerialNo, _CurrentGood.SerialNoList, Nothing), "title", "title")
        DateExpireEditor.Fill(If(_CurrentGood.DateExpire, _CurrentGood.DateExpireList, Nothing), "title", "title")
    End Sub

    Private Sub FillWareHouseList()
        ' The list is reloaded each time this runs, so RefreshData picks up warehouses added
        ' elsewhere.
        Dim myTable As DataTable = GoodCls.WareHouseList(0, False)
        With DefaultWareHouseCMB.Properties
            .DataSource = myTable
            .DisplayMember = "Title"
            .ValueMember = "SysCode"
        End With
    End Sub
#End Region

#Region "Handlers"
    Private Sub InventoryForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            PublicTools.CustomizeGridApearence(MainGrid)
            GoodCmbEditor.DataSource = New BindingSource With {.DataSource = GoodCls.ListForSellInvoice()}
            ' The layout must be restored before GridSetting, so that column roles are read from
            ' the restored columns.
            GridLayoutManagerCTRL1.RestoreDefaultLayout()
            GridSetting()
            With DriverCMB.Properties
                .DataSource = InventoryCls.DriversList
                .DisplayMember = "Title"
                .ValueMember = "SysCode"
            End With
            With DistributorCMB.Properties
                .DataSource = InventoryCls.DistributorList
                .DisplayMember = "Title"
                .ValueMember = "SysCode"
            End With
            ' The info panel follows the ribbon toggle from the start.
            GoodInfo.Visible = GoodInfoRbTS.Checked
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub InventoryForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus is placed in Shown because a control cannot take focus before the form is visible.
        FocusFirstObjectForNewInventory()
    End Sub

    Private Sub InventoryForm_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        ' Focus given to the form is passed on to the grid, so typing goes to the rows.
        MainGrid.Focus()
    End Sub

    Private Sub InventoryForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Rows entered and not saved are lost only after the user agrees.
        If e.CloseReason = CloseReason.UserClosing AndAlso Inventory IsNot Nothing AndAlso Inventory.InventoryBody.Select("GoodSysCode is not null").Length > 0 AndAlso Inventory.InventorySerial = 0 Then
            ' DefaultButton2 makes No the default, so pressing Enter keeps the form open. Any
            ' answer but Yes cancels the close.
            If MyMsgBox(My.Resources.InventoryNotSaveYet, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Text, "") <> MsgBoxResult.Yes Then e.Cancel = True
        End If
    End Sub

    Private Sub InventoryForm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' ControlKeyPressed records whether Ctrl is held; any key release resets it.
        ControlKeyPressed = e.Control
    End Sub

    Private Sub InventoryForm_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ControlKeyPressed = False
        Select Case e.KeyCode
            ' PerformClick runs the same handlers as the ribbon buttons, so the shortcuts follow
            ' the same save path.
            Case Keys.F2 : SaveRbBTN.PerformClick()
            Case Keys.F3 : TempSaveRbBTN.PerformClick()
        End Select
    End Sub

    Private Sub DefaultWareHouseCMB_HandleCreated(sender As Object, e As EventArgs) Handles DefaultWareHouseCMB.HandleCreated
        ' The warehouse list is loaded when the combo's handle is created, which is when it is
        ' first displayed.
        FillWareHouseList()
    End Sub

    Private Sub ComboClear_KeyUp(sender As Object, e As KeyEventArgs) Handles DefaultWareHouseCMB.KeyUp, DistributorCMB.KeyUp, DriverCMB.KeyUp
        ' Delete clears the chosen warehouse, distributor or driver.
        If e.KeyCode = Keys.Delete Then CType(sender, BaseEdit).EditValue = Nothing
    End Sub

    Private Sub DistributorContMenu_GetAccountCode(ByRef Code As Integer) Handles DistributorContMenu.GetAccountCode
        ' The menu receives its code through the ByRef argument; 0 means no distributor is chosen.
        Code = DistributorAccountCode
    End Sub

    Private Sub DriversContMenu_GetAccountCode(ByRef Code As Integer) Handles DriversContMenu.GetAccountCode
        ' Same as for distributors: 0 when no driver is chosen.
        Code = DriverAccountCode
    End Sub

    Private Sub EditGoodsRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles EditGoodsRbBTN.ItemClick
        ' The good editor opens only when a good is current.
        If CurrentGooodCode > 0 Then AddKalaForm.CustomShow(CurrentGooodCode)
    End Sub

    Private Sub EditLastInventoryRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles EditLastInventoryRbBTN.ItemClick
        ' OldInventoryNo is passed where a slip serial is expected. A value of 0 or less disables
        ' this button and the three below.
        If OldInventoryNo > 0 Then CustomShow(OldInventoryNo)
    End Sub

    Private Sub LastInventoryPreviewRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles LastInventoryPreviewRbBTN.ItemClick
        If OldInventoryNo > 0 Then ViewInventoryForm.CustomShow(OldInventoryNo)
    End Sub

    Private Sub PrintLastInvRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PrintLastInvRbBTN.ItemClick
        ' The print and preview handlers differ only in the second argument, which is True for the
        ' preview.
        If OldInventoryNo > 0 Then PrintInventorySystem.PrintInventory(New InventoryCls(OldInventoryNo), False, Nothing)
    End Sub

    Private Sub PrintPreviewLastInvRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PrintPreviewLastInvRbBTN.ItemClick
        If OldInventoryNo > 0 Then PrintInventorySystem.PrintInventory(New InventoryCls(OldInventoryNo), True, Nothing)
    End Sub

    Private Sub PrintSettingRbTS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PrintSettingRbTS.ItemClick
        ' A separate layout control edits the print layout for this slip type, not the grid's
        ' layout.
        Dim LayoutCTRL = New GridLayoutManagerCTRL
        LayoutCTRL.GridInfoObject = PrintInventorySystem.InventoryGim(Inventory.Type)
        LayoutCTRL.ShowPrintLayoutManagerForm()
    End Sub

    Private Sub GoodInfo_Click(sender As Object, e As EventArgs) Handles GoodInfo.Click
        ' A click re-reads the info for the current good.
        If CurrentGood IsNot Nothing Then FillGoodInfo()
    End Sub

    Private Sub GoodInfoRbTS_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles GoodInfoRbTS.CheckedChanged
        GoodInfo.Visible = GoodInfoRbTS.Checked
        ' The panel is refilled only when it is shown and a good is current.
        If GoodInfoRbTS.Checked AndAlso CurrentGood IsNot Nothing Then FillGoodInfo()
    End Sub

    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        ' The grid stays bound to the slip's rows.
        Cancel = True
    End Sub

    Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged
        ' After any layout change, the column roles are read again, because fields may have moved
        ' or been renamed.
        GridSetting()
    End Sub

    Private Sub GridLayoutManagerCTRL1_PropertyChanged() Handles GridLayoutManagerCTRL1.PropertyChanged
        GridSetting()
    End Sub

    Private Sub MainGrid_GotFocus(sender As Object, e As EventArgs) Handles MainGrid.GotFocus
        ' Focus jumps to the good column only when the grid has at most one row, which is the
        ' entry row. Otherwise focus stays where the user put it.
        If MainGridView.RowCount > 1 Then Exit Sub
        ActiveNewrowGood()
    End Sub

    Private Sub MainGridView_FocusedColumnChanged(sender As Object, e As FocusedColumnChangedEventArgs) Handles MainGridView.FocusedColumnChanged
        Try
            ' The editor opens as soon as a column is focused, so typing goes straight into the
            ' cell. Failures are ignored.
            MainGridView.ShowEditor()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainGridView_KeyUp(sender As Object, e As KeyEventArgs) Handles MainGridView.KeyUp
        ' Only rows with a good code above 0 can be deleted this way, so the blank entry row
        ' stays.
        If e.KeyCode = Keys.Delete AndAlso RowGoodCode(Nothing, MainGridView.GetDataRow(MainGridView.FocusedRowHandle)) > 0 Then
            Dim SatIndex As Integer = MainGridView.FocusedRowHandle
            MainGridView.DeleteRow(SatIndex)
            ' AcceptChanges removes the deleted row from the table before the rows are renumbered
            ' and the totals are recomputed.
            Inventory.InventoryBody.AcceptChanges()
            SetRowNo()
            FillTotalBox()
            ' Focus moves to the row above. For example, deleting handle 2 focuses handle 1.
            MainGridView.FocusedRowHandle = SatIndex - 1
        ElseIf e.KeyCode = Keys.Enter AndAlso MainGridView.FocusedColumn IsNot Nothing AndAlso KalaFocuseGroup.Contains("_" & LCase(MainGridView.FocusedColumn.FieldName) & "_") Then
            MainGridView.FocusedColumn = MainGridView.GetVisibleColumn(MainGridView.FocusedColumn.VisibleIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' A row must name a good, a positive quantity and a unit that fits its rate.
    ''' </summary>
    Private Sub MainGridView_ValidateRow(sender As Object, e As ValidateRowEventArgs) Handles MainGridView.ValidateRow
        Try
            Dim R As DataRowView = e.Row
            ' Unfilled rows, such as the entry row, are not validated.
            If Not IsRowFilled(R, Nothing) Then Exit Sub
            ' The good is reloaded only when the row names a different good, which also refreshes
            ' the editors' lists.
            If CurrentGood Is Nothing OrElse CurrentGood.SysCode <> R.Item("GoodSysCode") Then CurrentGood = New GoodCls(R.Item("GoodSysCode"))
            ' For example, with first unit U and rate 12: rate 1 with unit U passes, rate 12
            ' passes, and rate 6 or rate 1 with another unit is flagged.
            If (R.Item("UnitRate") = 1 And R.Item("Unit") <> CurrentGood.FstUnit) Or (R.Item("UnitRate") <> 1 And R.Item("UnitRate") <> CurrentGood.UnitRate) Then
                AddError(My.Resources.UnitAndUnitRateNotMachedErr, 0, R.Row)
            Else
                RemoveError(My.Resources.UnitAndUnitRateNotMachedErr, 0, R.Row)
            End If
            ' A missing or zero quantity is flagged here. The cell check below refuses only values
            ' below zero.
            If NullFilter(R.Item("Quantity"), 0) <= 0 Then
                AddError(My.Resources.QuantityLessThanAcceptable, 0, R.Row)
            Else
                RemoveError(My.Resources.QuantityLessThanAcceptable, 0, R.Row)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainGridView_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles MainGridView.ValidatingEditor
        ' Quantities below zero are refused in the cell.
        If MainGridView.FocusedColumn IsNot Nothing AndAlso LCase(MainGridView.FocusedColumn.FieldName) = "quantity" AndAlso IsNumeric(e.Value) AndAlso e.Value < 0 Then
            e.Valid = False
            e.ErrorText = My.Resources.QuantityLessThanAcceptable
        End If
    End Sub

    Private Sub NewRowRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles NewRowRbBTN.ItemClick
        ' A new row is added only when none is unfilled; either way, the cursor goes to the
        ' unfilled row's good column.
        MakeNewRow(True)
        MainGrid.Focus()
        ActiveNewrowGood()
    End Sub

    ''' <summary>
    ''' Opens the stored slip of the typed number and type.
    ''' </summary>
    Private Sub NumberBox_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles NumberBox.ButtonClick
        Try
            ' The search uses the typed number and this form's slip type. An empty box searches
            ' for 0.
            Dim List As DataTable = InventoryCls.InventoryListByInventoryNo(NullFilter(NumberBox.EditValue, 0), Inventory.Type)
            If List Is Nothing OrElse List.Rows.Count = 0 Then Throw New PelvaVel.MyObjects.CustomException(My.Resources.InventoryNotFoundException)
            ' When several slips share the number, the last row's serial is opened, in a new form;
            ' this form stays open.
            CustomShow(CInt(List.Rows(List.Rows.Count - 1)("InventorySerial")))
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub RefreshDataRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles RefreshDataRbBTN.ItemClick
        FillWareHouseList()
        For R As Integer = 0 To MainGridView.RowCount - 1
            ' Each row is focused in turn because RefreshRow works on the focused row. Focus ends
            ' on the last row.
            MainGridView.FocusedRowHandle = R
            RefreshRow()
        Next
    End Sub

    Private Sub RefreshRowDataRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles RefreshRowDataRbBTN.ItemClick
        RefreshRow()
    End Sub

    Private Sub _Inventory_SaveCompleted(Sender As InventoryCls) Handles _Inventory.SaveCompleted
        ' The slip's own event comes after its rows are stored; the form then starts a new slip.
        LastInventoryMsgLbl.Caption = String.Format(My.Resources.TransferSaveMsg, Sender.InventorySerial)
    End Sub
#End Region

End Class
