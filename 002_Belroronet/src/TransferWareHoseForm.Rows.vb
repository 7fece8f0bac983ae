Option Compare Text

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports PelvaVel.myTools
Imports PelvaVel.MyMsg

''' <summary>
''' The transfer form's current transfer, its rows, saving and the handlers its designer names.
''' </summary>
Partial Public Class TransferWareHoseForm
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Transfer"
    ''' <summary>
    ''' Setting it rebinds the grid to the given transfer's rows, then adds a blank entry row only
    ''' if none exists and refreshes the totals. Both of those later steps read this property, so
    ''' the backing field must be assigned before them.
    ''' </summary>
    Private Property Transfer As TransferWareHoseCls
        Get
            Return _Transfer
        End Get
        Set(value As TransferWareHoseCls)
            _Transfer = value
            MainGrid.DataSource = _Transfer.TransferBody
            ' Only a stored transfer (serial above 0) overwrites the header boxes and the title.
            ' For a new one they keep their contents, which is why SaveTransfer clears the number
            ' and comment boxes itself after assigning a fresh transfer.
            If _Transfer.TransferSerial > 0 Then
                DateBox.ShamsiDate = _Transfer.TransferDate
                NumberBox.EditValue = _Transfer.TransferNo
                CommentBox.EditValue = _Transfer.Comment
                Text = My.Resources.FlexContextMenuTransferChange & "  -  " & _Transfer.TransferNo
            End If
            MakeNewRow(True)
            FillTotalBox()
        End Set
    End Property

    ''' <summary>
    ''' The layout is restored from the print system's grid info before GridSetting runs, so the
    ''' column roles are read from the restored columns. Any failure is reported and the form keeps
    ''' going.
    ''' </summary>
    Private Sub LoadFormSetting()
        Try
            GridLayoutManagerCTRL1.GridInfoObject = PrintTransferWareHouseSystem.TransferGim
            GridLayoutManagerCTRL1.RestoreDefaultLayout()
            GridSetting()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Copies the header boxes into the transfer and stores it; a temporary save keeps it open for
    ''' later finalising. Starts a new transfer afterwards, or closes an edited one.
    ''' </summary>
    Private Sub SaveTransfer(ByVal Temp As Boolean)
        Try
            ' A warehouse counting dated after the box's date blocks the save before anything is
            ' copied into the transfer.
            If WarehouseCountingCls.IsExistsAfterDate(DateBox.MiladiDate) Then
                MyErrorMsgBox(My.Resources.TransferWarehouseBeforeWarehousecountingEditErr, Nothing, "")
                Exit Sub
            End If
            ' Closing the editor and posting the current row push a half-typed cell into its
            ' DataRow. Without these two calls the last value typed would not reach Save.
            MainGridView.CloseEditor()
            MainGridView.UpdateCurrentRow()
            Transfer.TransferDate = DateBox.ShamsiDate
            Transfer.DateAndTime = DateBox.MiladiDate
            Transfer.Comment = NullFilter(CommentBox.EditValue, "")
            Transfer.ISMovaghat = Temp
            Transfer.Save()
            ' The saved serial feeds the print buttons and the restore button, which do nothing
            ' while it is 0.
            OldTrnsferSerialNo = Transfer.TransferSerial
            SaveMsgLBL.Caption = String.Format(My.Resources.TransferSaveMsg, Transfer.TransferNo)
            ' The print works from a fresh instance loaded by serial, not from the transfer still
            ' held by the form.
            If PrintActivateChk.Checked Then PrintTransferWareHouseSystem.PrintTransferWarehouse(New TransferWareHoseCls(OldTrnsferSerialNo), False, Nothing)
            If EditMode Then
                Close()
            Else
                ' Assigning a new transfer runs the property setter, which rebinds the grid and
                ' adds the blank row that ActiveNewRow then focuses. The date box is left as it
                ' was.
                Transfer = New TransferWareHoseCls
                NumberBox.EditValue = Nothing
                CommentBox.EditValue = Nothing
                ActiveNewRow(GoodField)
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            ' After a failed save the grid still gets a blank row, so entry can go on with the
            ' rows already typed.
            MakeNewRow(True)
        End Try
    End Sub

    ''' <summary>
    ''' Totals come from the transfer object rather than the grid, so callers refresh them after
    ''' every change that can alter rows or quantities.
    ''' </summary>
    Private Sub FillTotalBox()
        TotalItemLBL.Caption = Transfer.TotalItems.ToString
        TotalWeightLBL.Caption = Transfer.TotalWeight.ToString
    End Sub
#End Region

#Region "Rows"
    ''' <summary>
    ''' A DataRowView argument wins over DR, and with neither the row is not filled. Filled means
    ''' GoodSysCode, passed through NullFilter with 0, is positive, so a null or 0 code counts as
    ''' blank.
    ''' </summary>
    Private Function IsRowFilled(Optional ByVal RW As DataRowView = Nothing, Optional ByVal DR As DataRow = Nothing) As Boolean
        If RW IsNot Nothing Then DR = RW.Row
        If DR Is Nothing Then Return False
        Return NullFilter(DR("GoodSysCode"), 0) > 0
    End Function

    ''' <summary>
    ''' Accepting the added row leaves it Unchanged with blank original values, so a later
    ''' RejectChanges on it returns it to blank instead of keeping the typed values. With
    ''' CheckNullRow true nothing is added while any non-deleted blank row exists, and every caller
    ''' shown passes true.
    ''' </summary>
    Private Sub MakeNewRow(Optional CheckNullRow As Boolean = False)
        If CheckNullRow AndAlso FindNewRow() IsNot Nothing Then Exit Sub
        Dim NewRow As DataRow = Transfer.TransferBody.NewRow
        Transfer.TransferBody.Rows.Add(NewRow)
        NewRow.AcceptChanges()
    End Sub

    Private Function FindNewRow() As DataRow
        For Each DR As DataRow In Transfer.TransferBody.Rows
            ' Deleted rows are skipped first because reading a field of a deleted DataRow throws.
            If DR.RowState <> DataRowState.Deleted AndAlso Not IsRowFilled(Nothing, DR) Then Return DR
        Next
        Return Nothing
    End Function

    Private Sub ActiveNewRow(Optional ColField As String = "")
        Try
            ' The scan runs from the last row up, so the lowest blank row gets focus. The column
            ' is focused only when the named column exists and is visible, and any error is
            ' ignored.
            For R As Integer = MainGridView.RowCount - 1 To 0 Step -1
                If Not IsRowFilled(MainGridView.GetRow(R), Nothing) Then
                    MainGridView.FocusedRowHandle = R
                    If ColField <> "" AndAlso MainGridView.Columns(ColField) IsNot Nothing AndAlso MainGridView.Columns(ColField).Visible Then
                        MainGridView.FocusedColumn = MainGridView.Columns(ColField)
                    End If
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads the column roles from the grid's layout; the good column shows the good's name and the
    ''' row editors' lists follow the current good, as in the invoices' rows.
    ''' </summary>
    Private Sub GridSetting()
        ' Removing each handler before adding it keeps one subscription per fill method, since
        ' GridSetting runs again on every layout change.
        For Each Fill As GoodChangedNotNullEventHandler In New GoodChangedNotNullEventHandler() {AddressOf FillUnit, AddressOf FillColor, AddressOf FillSize, AddressOf FillSerialNo, AddressOf FillDateExpire}
            RemoveHandler GoodChangedNotNull, Fill
            AddHandler GoodChangedNotNull, Fill
        Next
        ' Each role keeps the column's real field name, matched without regard to case.
        For Each Col As GridColumn In MainGridView.Columns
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
        ' Without a goodcode column the focus field falls back to the barcode column, then to the
        ' GoodSysCode column. For a layout with a barcode column but no goodcode column, GoodField
        ' becomes the barcode field name.
        If GoodField = "" Then GoodField = If(BarCodeFiled <> "", BarCodeFiled, GoodSysCodeField)
    End Sub

    Private Sub FillWareHouseList(ByVal Cmb As LookUpEdit)
        With Cmb.Properties
            ' Both default-warehouse boxes show each warehouse's Title and hold its SysCode as the
            ' value.
            .DataSource = GoodCls.WareHouseList(0, False)
            .DisplayMember = "Title"
            .ValueMember = "SysCode"
        End With
    End Sub
#End Region

#Region "Handlers"
    Private Sub TransferWareHoseForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        PublicTools.CustomizeGridApearence(MainGrid)
        GoodCmbEditor.DataSource = New BindingSource With {.DataSource = GoodCls.ListForSellInvoice()}
        ' The good-info panel starts shown or hidden to match the menu item's check.
        GoodInfo.Visible = اطلاعاتکالاToolStripMenuItem.Checked
    End Sub

    Private Sub TransferWareHoseForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Rows entered and not saved are lost only after the user agrees.
        If e.CloseReason = CloseReason.UserClosing AndAlso Transfer IsNot Nothing AndAlso Transfer.TransferSerial = 0 AndAlso Transfer.TransferBody.Select("GoodSysCode is not null").Length > 0 Then
            ' DefaultButton2 makes No the default answer, and any answer but Yes cancels the
            ' close, so pressing Enter keeps the unsaved rows.
            If MyMsgBox(My.Resources.TransferWareHouseNotSaveErr, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Text, "") <> MsgBoxResult.Yes Then e.Cancel = True
        End If
    End Sub

    Private Sub DefaultWareHouseFromCMB_HandleCreated(sender As Object, e As EventArgs) Handles DefaultWareHouseFromCMB.HandleCreated
        ' The list is loaded when the box's handle is created, so it fills as soon as the control
        ' exists on screen.
        FillWareHouseList(DefaultWareHouseFromCMB)
    End Sub

    Private Sub DefaultWareHouseToCMB_HandleCreated(sender As Object, e As EventArgs) Handles DefaultWareHouseToCMB.HandleCreated
        FillWareHouseList(DefaultWareHouseToCMB)
    End Sub

    Private Sub OkBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles OkBTN.ItemClick
        SaveTransfer(False)
    End Sub

    Private Sub TempSaveBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles TempSaveBTN.ItemClick
        ' A temporary save differs from OK only in setting ISMovaghat on the transfer before it is
        ' stored.
        SaveTransfer(True)
    End Sub

    Private Sub FastPrintBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles FastPrintBTN.ItemClick
        ' Both print buttons reprint the last saved transfer and differ only in the second
        ' argument passed to PrintTransferWarehouse. Before the first save the serial is 0 and
        ' they do nothing.
        If OldTrnsferSerialNo > 0 Then PrintTransferWareHouseSystem.PrintTransferWarehouse(New TransferWareHoseCls(OldTrnsferSerialNo), False, Nothing)
    End Sub

    Private Sub PrintLayOutBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PrintLayOutBTN.ItemClick
        If OldTrnsferSerialNo > 0 Then PrintTransferWareHouseSystem.PrintTransferWarehouse(New TransferWareHoseCls(OldTrnsferSerialNo), True, Nothing)
    End Sub

    Private Sub PrintSettingBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PrintSettingBTN.ItemClick
        PrintLayoutsManagerM_Click(Nothing, Nothing)
    End Sub

    Private Sub PrintLayoutsManagerM_Click(sender As Object, e As EventArgs) Handles PrintLayoutsManagerM.Click
        ' A separate layout manager pointed at the same grid info opens the print layout manager,
        ' leaving the form's own layout control untouched.
        Dim LayoutCTRL = New GridLayoutManagerCTRL
        LayoutCTRL.GridInfoObject = PrintTransferWareHouseSystem.TransferGim
        LayoutCTRL.ShowPrintLayoutManagerForm()
    End Sub

    Private Sub GoodReportBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles GoodReportBTN.ItemClick
        Try
            ' The report needs a current good. The parameter array alternates names and values,
            ' here PersonCode 0 and GoodCode.
            If CurrentGooodCode = 0 Then Exit Sub
            Dim prs As Object() = {"PersonCode", 0, "GoodCode", CurrentGooodCode}
            GeneralReportForm.CustomShow((New GridInfosManager("GoodReport-Good", Nothing)).DefaultGridInfo, prs)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub NewRowBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles NewRowBTN.ItemClick
        ' The blank row is made first so ActiveNewRow always has one to focus.
        MakeNewRow(True)
        MainGrid.Focus()
        ActiveNewRow(GoodField)
    End Sub

    ''' <summary>
    ''' Reloads the stored transfer whose serial the number box holds, dropping unsaved rows.
    ''' </summary>
    Private Sub RestoreTranferBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles RestoreTranferBTN.ItemClick
        ' The serial comes from OldTrnsferSerialNo, which only SaveTransfer sets here, not from
        ' the number box, so nothing happens before the first save.
        If OldTrnsferSerialNo > 0 Then CustomShow(OldTrnsferSerialNo)
    End Sub

    Private Sub ShortCutBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles ShortCutBTN.ItemClick
        MainRibbon.Image_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the stored transfer whose serial is typed.
    ''' </summary>
    Private Sub NumberBox_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles NumberBox.ButtonClick
        Dim Code As Integer = NullFilter(NumberBox.EditValue, 0)
        ' A box value that filters to 0 or less opens nothing.
        If Code > 0 Then CustomShow(Code)
    End Sub

    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        ' The grid stays bound to the transfer's rows.
        Cancel = True
    End Sub

    Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged
        ' A new layout may add, drop or rename columns, so the column roles and the good editor
        ' are set again.
        GridSetting()
    End Sub

    Private Sub MainGrid_GotFocus(sender As Object, e As EventArgs) Handles MainGrid.GotFocus
        ' With more than one row the user's focus is left alone. Only a grid holding at most one
        ' row is steered to its blank row.
        If MainGridView.RowCount > 1 Then Exit Sub
        ActiveNewRow(GoodField)
    End Sub

    ''' <summary>
    ''' A good typed by code, part code or barcode fills its row from the good and the default
    ''' warehouses, and a new blank row follows.
    ''' </summary>
    Private Sub MainGridView_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles MainGridView.CellValueChanged
        ' Negative handles are not data rows, so edits there are ignored.
        If e.RowHandle < 0 Then Exit Sub
        Try
            Select Case LCase(e.Column.FieldName)
                Case "goodsyscode", "goodcode"
                    ' A good chosen through the system code or good column sets the code directly.
                    ' Part code and barcode go through a GoodCls lookup, and an empty value stops
                    ' there.
                    CurrentGooodCode = NullFilter(e.Value, 0)
                Case "code"
                    If NullFilter(e.Value, Nothing) Is Nothing Then Exit Sub
                    CurrentGood = New GoodCls(e.Value.ToString, "")
                Case "barcode"
                    If NullFilter(e.Value, Nothing) Is Nothing Then Exit Sub
                    CurrentGood = New GoodCls("", e.Value.ToString)
                Case Else
                    ' Any other column, such as quantity, only refreshes the totals.
                    FillTotalBox()
                    Exit Sub
            End Select
            ' Once the current good code is positive, the row is filled, a blank row is kept ready
            ' for the next good and the totals are updated.
            If CurrentGooodCode > 0 Then
                FillRow()
                MakeNewRow(True)
                FillTotalBox()
            End If
        Catch ex As GoodCls.EXCGoodNotFound
            ' An unknown code is reported only when something was typed. RejectChanges then
            ' restores the row's accepted values, so an unknown barcode typed into the blank row
            ' leaves it blank again, since MakeNewRow accepted it empty.
            If e.Value IsNot Nothing AndAlso e.Value.ToString <> "" Then MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            MainGridView.GetDataRow(e.RowHandle).RejectChanges()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub MainGridView_EndSorting(sender As Object, e As EventArgs) Handles MainGridView.EndSorting
        ' Sorting can move the blank row, so focus is sent back to it.
        ActiveNewRow(GoodField)
    End Sub

    Private Sub MainGridView_FocusedColumnChanged(sender As Object, e As FocusedColumnChangedEventArgs) Handles MainGridView.FocusedColumnChanged
        Try
            ' Opening the editor on every column change lets typing start at once. Failures are
            ' ignored.
            MainGridView.ShowEditor()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainGridView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles MainGridView.FocusedRowChanged
        ' The row's good becomes the current one, so its lists fill the row editors.
        Try
            If e.FocusedRowHandle < 0 Then Exit Sub
            Dim Code As Integer = NullFilter(MainGridView.GetDataRow(e.FocusedRowHandle)("GoodSysCode"), 0)
            ' The code is assigned only when it differs, so moving between rows of the same good
            ' does not set it again.
            If Code > 0 And Code <> CurrentGooodCode Then CurrentGooodCode = Code
            If Code > 0 And اطلاعاتکالاToolStripMenuItem.Checked Then FillGoodInfo()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainGridView_KeyUp(sender As Object, e As KeyEventArgs) Handles MainGridView.KeyUp
        ' Only filled rows are deleted by this key, so the blank entry row stays.
        If e.KeyCode = Keys.Delete AndAlso MainGridView.FocusedRowHandle >= 0 AndAlso IsRowFilled(Nothing, MainGridView.GetDataRow(MainGridView.FocusedRowHandle)) Then
            Dim SatIndex As Integer = MainGridView.FocusedRowHandle
            MainGridView.DeleteRow(SatIndex)
            ' Accepting the whole table removes the deleted row from it. It also commits pending
            ' edits on every other row, so those can no longer be rejected. Focus then moves up,
            ' so deleting row 3 focuses row 2.
            Transfer.TransferBody.AcceptChanges()
            FillTotalBox()
            MainGridView.FocusedRowHandle = SatIndex - 1
        End If
    End Sub

    ''' <summary>
    ''' A row must have a positive quantity and two different warehouses.
    ''' </summary>
    Private Sub MainGridView_ValidateRow(sender As Object, e As ValidateRowEventArgs) Handles MainGridView.ValidateRow
        Try
            Dim R As DataRowView = e.Row
            ' Blank rows skip validation.
            If Not IsRowFilled(R, Nothing) Then Exit Sub
            ' Each check adds its error when broken and removes it when met, so a corrected row
            ' loses its message. A quantity of 0 or an empty quantity raises the quantity error.
            If NullFilter(R("Quantity"), 0) <= 0 Then
                AddError(My.Resources.QuantityLessThanAcceptable, 0, R.Row)
            Else
                RemoveError(My.Resources.QuantityLessThanAcceptable, 0, R.Row)
            End If
            ' Empty warehouses filter to 0 as well, so a row with neither warehouse set is flagged
            ' as having the same warehouse on both sides.
            If NullFilter(R("WareHouseFrom"), 0) = NullFilter(R("WareHouseTo"), 0) Then
                AddError(My.Resources.SameWareHoseFromAndWareHoseToErr, 0, R.Row)
            Else
                RemoveError(My.Resources.SameWareHoseFromAndWareHoseToErr, 0, R.Row)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainGridView_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles MainGridView.ValidatingEditor
        ' The editor rejects only negative quantities. A value of -2 is refused while typing,
        ' while 0 passes here and is flagged by ValidateRow only when the row is left.
        If MainGridView.FocusedColumn IsNot Nothing AndAlso LCase(MainGridView.FocusedColumn.FieldName) = "quantity" AndAlso IsNumeric(e.Value) AndAlso e.Value < 0 Then
            e.Valid = False
            e.ErrorText = My.Resources.QuantityLessThanAcceptable
        End If
    End Sub

    Private Sub اطلاعاتکالاToolStripMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles اطلاعاتکالاToolStripMenuItem.CheckedChanged
        GoodInfo.Visible = اطلاعاتکالاToolStripMenuItem.Checked
        ' The panel is filled only when it becomes visible and a current good exists.
        If GoodInfo.Visible AndAlso CurrentGood IsNot Nothing Then FillGoodInfo()
    End Sub
#End Region

End Class
