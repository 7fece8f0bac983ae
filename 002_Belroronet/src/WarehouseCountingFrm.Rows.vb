Option Compare Text

Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports PelvaVel.myTools
Imports PelvaVel.MyMsg

''' <summary>
''' The counting form's opening, its rows, saving (count plus adjustment voucher) and the
''' handlers its designer names.
''' </summary>
Partial Public Class WarehouseCountingFrm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

#Region "Opening"
    ''' <summary>
    ''' Id 0 opens a new count; another Id opens that stored count for editing.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal Id As Integer)
        Dim F As WarehouseCountingFrm = Nothing
        Try
            If Id = 0 Then
                PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.StockChecking, False)
            Else
                PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.StockChecking_Edit, False)
            End If
            F = New WarehouseCountingFrm
            F.SetInstance(If(Id = 0, New WarehouseCountingCls(), New WarehouseCountingCls(Id)))
            F.EditMode = Id > 0
            F.MdiParent = AppVar.MainMIDIForm
            F.Show()
            F.Focus()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            F?.Dispose()
        End Try
    End Sub

    Private Sub SetInstance(ByVal Value As WarehouseCountingCls)
        Instance = Value
        ' The grid is bound straight to the count's Body table, so cell edits land in the same
        ' rows that FillTotalBox sums and SaveCounting stores.
        MainGrid.DataSource = Instance.Body
        ' An Id above zero means a stored count, whose own date, time, number and comment are
        ' shown. A new count gets today's date, the current time and the next number from NewCode.
        If Instance.Id > 0 Then
            DateBox.ShamsiDate = Instance.ShamsiDate
            TimeTXT.EditValue = Instance.MiladiDate
            NumberBox.EditValue = Instance.Code
            CommentBox.EditValue = Instance.Comment
            Text = Instance.ToString
        Else
            DateBox.ShamsiDate = AppVar.TodayDate
            TimeTXT.EditValue = Now
            NumberBox.EditValue = Instance.NewCode
            CommentBox.EditValue = Nothing
        End If
        ' The ribbon page takes the form's caption. That caption is only set here for a stored
        ' count, so a new count keeps whatever caption the form already has.
        InventoryRP.Text = Text
        MakeNewRow(True)
        FillTotalBox()
    End Sub

    Private Sub FillTotalBox()
        ' SetDifferences runs first so that AdditionalAmount and DeficitAmount reflect the rows as
        ' they are now, not as they were at the last call.
        Instance.SetDifferences()
        ' Compute with an empty filter sums TotalQTY over every row. When there are no rows, or
        ' all values are null, it returns DBNull, which shows as an empty caption rather than 0.
        TotalItemsTXT.Caption = Instance.Body.Compute("Sum(TotalQTY)", "").ToString
        AdditionalAmountTXT.EditValue = Instance.AdditionalAmount
        DeficitAmountTXT.EditValue = Instance.DeficitAmount
    End Sub

    ''' <summary>
    ''' Takes either a DataRowView or a DataRow, and the view wins when both are given. A row counts
    ''' as filled only when GoodSysCode is above zero, so a null, DBNull or 0 code marks it as the
    ''' blank typing row.
    ''' </summary>
    Private Function IsRowFilled(Optional ByVal RW As DataRowView = Nothing, Optional ByVal DR As DataRow = Nothing) As Boolean
        If RW IsNot Nothing Then DR = RW.Row
        If DR Is Nothing Then Return False
        Return NullFilter(DR("GoodSysCode"), 0) > 0
    End Function

    ''' <summary>
    ''' Reads the column roles from the grid's layout; the good column shows the good's name and the
    ''' row editors' lists follow the current good, as in the invoices' rows.
    ''' </summary>
    Private Sub GridSetting()
        ' Each handler is removed and then added again. GridSetting runs on load and on every
        ' layout change, and this keeps each filler attached once. A RemoveHandler for a delegate
        ' that is not attached does nothing.
        For Each Fill As GoodChangedNotNullEventHandler In New GoodChangedNotNullEventHandler() {AddressOf FillUnit, AddressOf FillColor, AddressOf FillSize, AddressOf FillSerialNo, AddressOf FillDateExpire}
            RemoveHandler GoodChangedNotNull, Fill
            AddHandler GoodChangedNotNull, Fill
        Next
        ' A role field is only assigned when a matching column exists. It is never cleared here,
        ' so it keeps its earlier column name after a layout drops that column.
        For Each Col As GridColumn In MainGridView.Columns
            ' The match is case-insensitive through LCase, so "GoodCode" and "GOODCODE" both
            ' match, while the field stores the column's real name.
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
        ' GoodField is the cell focused for typing a good. Without a goodcode column it falls back
        ' to barcode, then to goodsyscode, and stays empty if neither exists.
        If GoodField = "" Then GoodField = If(BarCodeFiled <> "", BarCodeFiled, GoodSysCodeField)
    End Sub

    ''' <summary>
    ''' Copies the header into the count and saves it: a temporary count alone, a final one
    ''' through its adjustment voucher, which stores the count with it.
    ''' </summary>
    Private Sub SaveCounting(ByVal Temp As Boolean)
        Try
            ' Closing the editor and committing the current row pushes a cell still being typed
            ' into Body. Without this, the last value entered would not be saved.
            MainGridView.CloseEditor()
            MainGridView.UpdateCurrentRow()
            If IsAvtiveFiscalYear = False Then Throw New EXPNotActiveFiscalYearException
            ' Null rows are removed before the emptiness test, so a grid holding only the blank
            ' typing row is refused as an empty count.
            Instance.RemoveNullValues()
            If Instance.Body.Rows.Count = 0 Then
                MyMsgBox(My.Resources.NotAllowedEmptyInventory, MsgBoxStyle.OkOnly, "", Nothing, "")
                MakeNewRow(True)
                Exit Sub
            End If
            ' The date comes from DateBox and the time of day from TimeTXT. For example, DateBox's
            ' day plus a box showing 14:30 gives that day at 14:30. An empty time box falls back
            ' to the current time.
            Dim T As Date = NullFilter(TimeTXT.EditValue, Now)
            Instance.ShamsiDate = DateBox.ShamsiDate
            Instance.MiladiDate = DateBox.MiladiDate.Date.Add(T.TimeOfDay)
            Instance.Code = NullFilter(NumberBox.EditValue, 0)
            Instance.Comment = NullFilter(CommentBox.EditValue, "")
            ' IsTemp is set before validation and saving, so both see which kind of save this is.
            Instance.IsTemp = Temp
            Instance.SetDifferences()
            If Not Instance.IsValidate() Then
                MakeNewRow(True)
                Exit Sub
            End If
            Dim Saved As Boolean
            ' A temporary save runs in its own transaction. Any exception rolls it back and is
            ' rethrown to the outer Catch, which reports it. The Using block then disposes the
            ' command.
            If Temp Then
                Using CMD As New PelvaVel.MySqlServer.CustomCommand("", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                    CMD.BeginTrans()
                    Try
                        Saved = Instance.Save(CMD)
                        CMD.Commit()
                    Catch ex As Exception
                        CMD.RollBack()
                        Throw
                    End Try
                End Using
            Else
                Saved = DocTemplate.WarehouseCountingDoc(Instance, False)
            End If
            ' A failed save returns with the entries untouched, so the user can correct them and
            ' save again.
            If Not Saved Then
                MakeNewRow(True)
                Exit Sub
            End If
            ' OldId keeps the saved count's Id. The "last inventory" edit, preview and print
            ' buttons keep working on it after the form starts a new count.
            OldId = Instance.Id
            LastInventoryMsgLbl.Caption = Instance.ToString
            ' The printout reloads the count from its Id, so it shows what was stored rather than
            ' the in-memory copy.
            If InventoryPrintRbTS.Checked Then PrintWarehouseCountingSystem.PrintWarehouseCounting(New WarehouseCountingCls(OldId), False, Nothing)
            ' A window opened to edit a stored count closes after saving. A new-count window
            ' starts a fresh count instead.
            If EditMode Then
                Close()
            Else
                SetInstance(New WarehouseCountingCls())
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            ' MakeNewRow(True) runs on every path that leaves the form open, this one included, so
            ' the grid is left ready for another entry.
            MakeNewRow(True)
        End Try
    End Sub
#End Region

#Region "Handlers"
    Private Sub WarehouseCountingFrm_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The goods list and the default layout are set up before GridSetting, because
            ' GridSetting reads the columns that the restored layout defines.
            PublicTools.CustomizeGridApearence(MainGrid)
            GoodCmbEditor.DataSource = New BindingSource With {.DataSource = GoodCls.ListForSellInvoice()}
            GridLayoutManagerCTRL1.GridInfoObject = PrintWarehouseCountingSystem.WarehouseCountingGim
            GridLayoutManagerCTRL1.RestoreDefaultLayout()
            GridSetting()
            GoodInfo.Visible = GoodInfoRbTS.Checked
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub WarehouseCountingFrm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        MainGrid.Focus()
        ' Once the form is visible, focus goes to the good cell of the new row, so typing can
        ' start at once.
        ActiveNewRow(GoodField)
    End Sub

    Private Sub WarehouseCountingFrm_GotFocus(sender As Object, e As EventArgs) Handles Me.GotFocus
        MainGrid.Focus()
    End Sub

    Private Sub WarehouseCountingFrm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The question is asked only when the user closes a count that has never been saved and
        ' has at least one row with a good. Any answer but Yes cancels the close, and
        ' DefaultButton2 makes No the default.
        If e.CloseReason = CloseReason.UserClosing AndAlso Instance IsNot Nothing AndAlso Instance.Id = 0 AndAlso Instance.Body.Select("GoodSysCode is not null").Length > 0 Then
            If MyMsgBox(My.Resources.InventoryNotSaveYet, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Text, "") <> MsgBoxResult.Yes Then e.Cancel = True
        End If
    End Sub

    Private Sub WarehouseCountingFrm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' ControlKeyPressed follows the Ctrl key on key down, and any key release clears it.
        ControlKeyPressed = e.Control
    End Sub

    Private Sub WarehouseCountingFrm_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ControlKeyPressed = False
        Select Case e.KeyCode
            ' F2 and F3 go through PerformClick, so shortcuts take exactly the same path as the
            ' Save and Temp Save buttons.
            Case Keys.F2 : SaveRbBTN.PerformClick()
            Case Keys.F3 : TempSaveRbBTN.PerformClick()
        End Select
    End Sub

    Private Sub SaveRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles SaveRbBTN.ItemClick
        SaveCounting(False)
    End Sub

    Private Sub TempSaveRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles TempSaveRbBTN.ItemClick
        SaveCounting(True)
    End Sub

    Private Sub DefaultWareHouseCMB_HandleCreated(sender As Object, e As EventArgs) Handles DefaultWareHouseCMB.HandleCreated
        With DefaultWareHouseCMB.Properties
            ' The warehouse list is loaded when the combo's handle is created. RefreshDataRbBTN
            ' calls this handler directly to reload the list.
            .DataSource = GoodCls.WareHouseList(0, False)
            .DisplayMember = "Title"
            .ValueMember = "SysCode"
        End With
    End Sub

    Private Sub DefaultWareHouseCMB_KeyUp(sender As Object, e As KeyEventArgs) Handles DefaultWareHouseCMB.KeyUp
        If e.KeyCode = Keys.Delete Then DefaultWareHouseCMB.EditValue = Nothing
    End Sub

    Private Sub EditGoodsRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles EditGoodsRbBTN.ItemClick
        ' CurrentGooodCode 0 means no good is selected, so the goods editor is not opened.
        If CurrentGooodCode > 0 Then AddKalaForm.CustomShow(CurrentGooodCode)
    End Sub

    Private Sub EditLastInventoryRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles EditLastInventoryRbBTN.ItemClick
        ' The last saved count reopens in a new window. Because its Id is above zero, CustomShow
        ' checks the edit policy and opens it in edit mode.
        If OldId > 0 Then CustomShow(OldId)
    End Sub

    Private Sub LastInventoryPreviewRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles LastInventoryPreviewRbBTN.ItemClick
        If OldId > 0 Then ViewWarehouseCounting.CustomShow(OldId)
    End Sub

    Private Sub PrintLastInvRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PrintLastInvRbBTN.ItemClick
        If OldId > 0 Then PrintWarehouseCountingSystem.PrintWarehouseCounting(New WarehouseCountingCls(OldId), False, Nothing)
    End Sub

    Private Sub PrintPreviewLastInvRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PrintPreviewLastInvRbBTN.ItemClick
        If OldId > 0 Then PrintWarehouseCountingSystem.PrintWarehouseCounting(New WarehouseCountingCls(OldId), True, Nothing)
    End Sub

    Private Sub PrintSettingRbTS_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles PrintSettingRbTS.ItemClick, LayoutManagerRbTS.ItemClick
        ' A separate layout control is pointed at the same WarehouseCountingGim object that this
        ' form's grid uses.
        Dim LayoutCTRL = New GridLayoutManagerCTRL
        LayoutCTRL.GridInfoObject = PrintWarehouseCountingSystem.WarehouseCountingGim
        LayoutCTRL.ShowPrintLayoutManagerForm()
    End Sub

    Private Sub GoodInfo_Click(sender As Object, e As EventArgs) Handles GoodInfo.Click
        If CurrentGood IsNot Nothing Then FillGoodInfo()
    End Sub

    Private Sub GoodInfoRbTS_CheckedChanged(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles GoodInfoRbTS.CheckedChanged
        GoodInfo.Visible = GoodInfoRbTS.Checked
        If GoodInfoRbTS.Checked AndAlso CurrentGood IsNot Nothing Then FillGoodInfo()
    End Sub

    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        ' The grid stays bound to the count's rows.
        Cancel = True
    End Sub

    Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged, GridLayoutManagerCTRL1.PropertyChanged
        GridSetting()
    End Sub

    Private Sub MainGrid_GotFocus(sender As Object, e As EventArgs) Handles MainGrid.GotFocus
        ' The jump to the typing cell happens only while the grid has at most one row. With more
        ' rows, the user's focused row is kept.
        If MainGridView.RowCount > 1 Then Exit Sub
        ActiveNewRow(GoodField)
    End Sub

    ''' <summary>
    ''' A good typed by code, part code or barcode fills its row; a changed real quantity
    ''' updates the totals.
    ''' </summary>
    Private Sub MainGridView_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles MainGridView.CellValueChanged
        ' Negative row handles, such as the new-item row, are ignored.
        If e.RowHandle < 0 Then Exit Sub
        Try
            Select Case LCase(e.Column.FieldName)
                Case "goodsyscode", "goodcode"
                    ' A system code or good code gives the good directly. A part code or barcode
                    ' is looked up through GoodCls, and an empty value exits without a lookup.
                    CurrentGooodCode = NullFilter(e.Value, 0)
                Case "code"
                    If NullFilter(e.Value, Nothing) Is Nothing Then Exit Sub
                    CurrentGood = New GoodCls(e.Value.ToString, "")
                Case "barcode"
                    If NullFilter(e.Value, Nothing) Is Nothing Then Exit Sub
                    CurrentGood = New GoodCls("", e.Value.ToString)
                Case Else
                    ' Any other column, such as the real quantity, only refreshes the totals and
                    ' differences.
                    FillTotalBox()
                    Exit Sub
            End Select
            ' The row is filled and a new typing row is made only once a good code above zero is
            ' known.
            If CurrentGooodCode > 0 Then
                FillRow()
                MakeNewRow(True)
                FillTotalBox()
            End If
        Catch ex As GoodCls.EXCGoodNotFound
            ' When no good matches, a message appears only if something was actually typed.
            ' RejectChanges then restores the row to its last accepted values.
            If e.Value IsNot Nothing AndAlso e.Value.ToString <> "" Then MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            MainGridView.GetDataRow(e.RowHandle).RejectChanges()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub MainGridView_EndSorting(sender As Object, e As EventArgs) Handles MainGridView.EndSorting
        ' Row numbers are recomputed after sorting so they follow the new order.
        SetRowNo()
    End Sub

    Private Sub MainGridView_FocusedColumnChanged(sender As Object, e As FocusedColumnChangedEventArgs) Handles MainGridView.FocusedColumnChanged
        Try
            ' Moving to another column opens its editor at once. Any exception from ShowEditor is
            ' ignored.
            MainGridView.ShowEditor()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainGridView_FocusedRowChanged(sender As Object, e As FocusedRowChangedEventArgs) Handles MainGridView.FocusedRowChanged
        Try
            If e.FocusedRowHandle < 0 Then Exit Sub
            Dim Code As Integer = NullFilter(MainGridView.GetDataRow(e.FocusedRowHandle)("GoodSysCode"), 0)
            ' The current good changes only when the focused row holds a different code, which
            ' avoids reloading the same good on every row change.
            If Code > 0 And Code <> CurrentGooodCode Then CurrentGooodCode = Code
            If Code > 0 And GoodInfoRbTS.Checked Then FillGoodInfo()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainGridView_KeyUp(sender As Object, e As KeyEventArgs) Handles MainGridView.KeyUp
        ' Delete removes only rows with a good, so the blank typing row cannot be deleted this
        ' way.
        If e.KeyCode = Keys.Delete AndAlso MainGridView.FocusedRowHandle >= 0 AndAlso IsRowFilled(Nothing, MainGridView.GetDataRow(MainGridView.FocusedRowHandle)) Then
            Dim SatIndex As Integer = MainGridView.FocusedRowHandle
            MainGridView.DeleteRow(SatIndex)
            ' AcceptChanges takes the deleted row out of Body for good, so totals and the save no
            ' longer see it. It also commits every other pending edit in the table, so a later
            ' RejectChanges can only return rows to this point.
            Instance.Body.AcceptChanges()
            SetRowNo()
            FillTotalBox()
            ' Focus moves to the row above the deleted one. For example, deleting row 3 focuses
            ' row 2.
            MainGridView.FocusedRowHandle = SatIndex - 1
        End If
    End Sub

    Private Sub MainGridView_ValidateRow(sender As Object, e As ValidateRowEventArgs) Handles MainGridView.ValidateRow
        Try
            Dim R As DataRowView = e.Row
            If Not IsRowFilled(R, Nothing) Then Exit Sub
            ' A negative real quantity marks the row with an error, and a zero or positive one
            ' clears it. Rows with no good are skipped.
            If NullFilter(R("RealQty"), 0) < 0 Then
                AddError(My.Resources.QuantityLessThanAcceptable, 0, R.Row)
            Else
                RemoveError(My.Resources.QuantityLessThanAcceptable, 0, R.Row)
            End If
            MakeNewRow(True)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub MainGridView_ValidatingEditor(sender As Object, e As DevExpress.XtraEditors.Controls.BaseContainerValidateEditorEventArgs) Handles MainGridView.ValidatingEditor
        ' IsNumeric guards the late-bound comparison, so non-numeric text is never compared with
        ' zero. A negative value is refused while it is still in the editor.
        If MainGridView.FocusedColumn IsNot Nothing AndAlso LCase(MainGridView.FocusedColumn.FieldName) = "realqty" AndAlso IsNumeric(e.Value) AndAlso e.Value < 0 Then
            e.Valid = False
            e.ErrorText = My.Resources.QuantityLessThanAcceptable
        End If
    End Sub

    Private Sub NewRowRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles NewRowRbBTN.ItemClick
        MakeNewRow(True)
        MainGrid.Focus()
        ActiveNewRow(GoodField)
    End Sub

    ''' <summary>
    ''' Opens the stored count whose number (Code) is typed: the last one of that number.
    ''' </summary>
    Private Sub NumberBox_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles NumberBox.ButtonClick
        Try
            ' Rows are ordered by Id, and the last one is opened. For example, if counts 12 and 40
            ' share number 7, count 40 opens.
            Using Cmd As New PelvaVel.MySqlServer.CustomCommand("select Id from WarehouseCounting where Code = @Code order by Id", Nothing, CommandType.Text)
                Cmd.Parameters("@Code", NullFilter(NumberBox.EditValue, 0))
                Dim List As DataTable = Cmd.Fill
                If List.Rows.Count = 0 Then Throw New PelvaVel.MyObjects.CustomException(My.Resources.InventoryNotFoundException)
                ' Opening goes through CustomShow, so the edit policy is checked and the count
                ' appears in its own window.
                CustomShow(CInt(List.Rows(List.Rows.Count - 1)("Id")))
            End Using
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub RefreshDataRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles RefreshDataRbBTN.ItemClick
        DefaultWareHouseCMB_HandleCreated(Nothing, Nothing)
        ' Each row is focused in turn because RefreshRow works on the focused row.
        For R As Integer = 0 To MainGridView.RowCount - 1
            MainGridView.FocusedRowHandle = R
            RefreshRow()
        Next
    End Sub

    Private Sub RefreshRowDataRbBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles RefreshRowDataRbBTN.ItemClick
        RefreshRow()
    End Sub
#End Region

End Class
