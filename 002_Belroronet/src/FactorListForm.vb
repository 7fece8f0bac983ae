' Shows invoices in an MDI child grid that is read-only until the user switches it into an edit
' mode. CustomShow either brings forward an open instance that has the same grid info id or builds
' a new one, and Load then restores the layout and fetches the data. The AU field is the shared
' edit-mode state: it is set when editing starts and cleared after a successful save. While it is
' set, closing the form or changing the data source first asks whether to save changes. Other menu
' items act on the selected rows' InvoiceSerialNo, printing invoices or warehouse slips or opening
' a distribution list.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.MyMsg
Imports PelvaVel.myTools

Public Class FactorListForm
	Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
	''' <summary>
	''' Nothing outside edit mode; InitializeAutoUpdate fills it in, and Save_Click or a failed edit
	''' start clears it, so each handler checks it before use.
	''' </summary>
	Private WithEvents AU As AutoUpdateTable
	''' <summary>
	''' Bound to the grid in Load; it asks this form for the focused invoice through its
	''' GetFactorCode event.
	''' </summary>
	Private WithEvents ContMenu As New FlexibleDetailContextMenu
	''' <summary>
	''' Adds one whole-row colour rule for each appearance colour that is not Transparent, so
	''' Transparent switches that highlight off. Each rule has its own Try, so a failure in one
	''' rule, for example a missing column, skips only that colour.
	''' </summary>
	Private Sub GridSettings()

		Try
			If ProgramSetting.Appearance.NotDistrbutionInvoiceColor <> Color.Transparent Then
				Dim N As New DevExpress.XtraGrid.StyleFormatCondition
				N.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
				' Matching DBNull colours the rows whose DistributionSerial cell is empty.
				N.Value1 = DBNull.Value
				N.Appearance.BackColor = ProgramSetting.Appearance.NotDistrbutionInvoiceColor
				N.Appearance.Options.UseBackColor = True
				N.Column = MainGridView.Columns("DistributionSerial")
				N.ApplyToRow = True
				MainGridView.FormatConditions.Add(N)
			End If
		Catch ex As Exception
		End Try

		Try

			If ProgramSetting.Appearance.NotInventoryInvoiceColor <> Color.Transparent Then
				Dim N As New DevExpress.XtraGrid.StyleFormatCondition
				N.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
				N.Value1 = DBNull.Value
				N.Appearance.BackColor = ProgramSetting.Appearance.NotInventoryInvoiceColor
				N.Appearance.Options.UseBackColor = True
				N.Column = MainGridView.Columns("InventorySerial")
				N.ApplyToRow = True
				MainGridView.FormatConditions.Add(N)
			End If
		Catch ex As Exception
		End Try

		Try


			If ProgramSetting.Appearance.TempInvoiceColor <> Color.Transparent Then
				Dim N As New DevExpress.XtraGrid.StyleFormatCondition
				N.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
				N.Value1 = DBNull.Value
				N.Appearance.BackColor = ProgramSetting.Appearance.TempInvoiceColor
				N.Appearance.Options.UseBackColor = True
				N.Column = MainGridView.Columns("FK_DocsysCode")
				N.ApplyToRow = True
				MainGridView.FormatConditions.Add(N)
			End If
		Catch ex As Exception
		End Try


		Try
			If ProgramSetting.Appearance.AmaniInvoiceColor <> Color.Transparent Then
				Dim N As New DevExpress.XtraGrid.StyleFormatCondition
				N.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
				' Unlike the three rules above, this one matches rows whose Amani cell equals True
				' rather than rows with an empty cell.
				N.Value1 = True
				N.Appearance.BackColor = ProgramSetting.Appearance.AmaniInvoiceColor
				N.Appearance.Options.UseBackColor = True
				N.Column = MainGridView.Columns("Amani")
				N.ApplyToRow = True
				MainGridView.FormatConditions.Add(N)
			End If
		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	''' Applies the colour rules again after every layout change.
	''' </summary>
	Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged
		GridSettings()

	End Sub
	''' <summary>
	''' Falls back to the default "FactorList" grid info when none is given, and keeps at most one
	''' window per grid info id by reusing a match when one exists.
	''' </summary>
	Public Shared Sub CustomShow(Optional GIM As GridInfosManager.GridInfosCLS = Nothing)
		Dim NF As New FactorListForm
		Try
			If GIM Is Nothing Then GIM = New GridInfosManager("FactorList", Nothing).DefaultGridInfo()

			Try
				' The cast or the member access throws when the active child is missing or of
				' another type, which sends control to the Catch search.
				Dim FF As FactorListForm = AppVar.MainMIDIForm.ActiveMdiChild
				' Throws on purpose when the active child shows a different grid info, so the
				' Catch block searches all open forms instead.
				If FF.GridLayoutManagerCTRL1.GridInfoObject.Id <> GIM.Id Then Throw New Exception
				FF.Show()
				FF.Focus()
				' NF was created only as a candidate, so it is closed once an existing window is
				' reused.
				NF.Close()
				Exit Sub

			Catch ex As Exception
				Dim FindFilms As Collection = PelvaVel.GDI.FindForm(My.Application.OpenForms, NF, True)
				For Each j As FactorListForm In FindFilms
					If j.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id Then
						j.WindowState = FormWindowState.Normal
						j.Show()
						j.Focus()
						NF.Close()
						Exit Sub
					End If
				Next
			End Try

			' Must be set before Show, because Show raises Load, which restores the layout and
			' loads the data for this grid info.
			NF.GridLayoutManagerCTRL1.GridInfoObject = GIM
			NF.MdiParent = AppVar.MainMIDIForm
			NF.Text = GIM.DisplayName

			NF.Show()
			NF.LoadFormSetting()
			GridLayoutManagerCTRL.FocusFirstCol(NF.MainGridView)
			GridLayoutManagerCTRL.FocusLastRow(NF.MainGridView)
		Catch ex As Exception
			' If setup fails, the new window is discarded and the error is reported.
			NF.Dispose()
			MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
		End Try
	End Sub


	''' <summary>
	''' Keeps the edit table in step when the grid gets a new data source while editing.
	''' </summary>
	Private Sub GridView_DataSourceChanged(sender As Object, e As EventArgs) Handles MainGridView.DataSourceChanged
		If AU IsNot Nothing Then AU.SetDatatable(MainGrid.DataSource)
	End Sub

	Private Sub معکوسکردنانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles معکوسکردنانتخابهاToolStripMenuItem.Click
		' Inverts the selection of every visible row, from index 0 to RowCount-1.
		For i = 0 To MainGridView.RowCount - 1
			MainGridView.InvertRowSelection(i)
		Next
	End Sub

	Private Sub کپیدرحافظهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles کپیدرحافظهToolStripMenuItem.Click
		MainGridView.CopyToClipboard()
	End Sub

	Private Sub حذفموقتانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles حذفموقتانتخابهاToolStripMenuItem.Click
		MainGridView.DeleteSelectedRows()
	End Sub

	Private Sub GridControl1_DataSourceChanged(sender As Object, e As EventArgs) Handles MainGrid.DataSourceChanged


	End Sub

	''' <summary>
	''' Returns True only when AU saves without throwing and the table has no row errors. Otherwise
	''' the row errors are listed, or the exception is shown, and the result stays False.
	''' </summary>
	Private Function Save() As Boolean
		Try
			' Commits any cell still being edited into its row before saving; without this the
			' last typed value would be missed.
			MainGridView.CloseEditor()
			MainGridView.UpdateCurrentRow()
			AU.Save()

			Dim T As DataTable = MainGrid.DataSource
			If T.HasErrors Then
				Dim ErrCol As New Collection
				' Gathers each failed row's RowError message so all problems appear in one dialog.
				For Each Drr In MainGrid.DataSource.GetErrors
					ErrCol.Add(Drr.RowError)
				Next
				MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, ErrCol, Nothing)
			Else
				Save = True
			End If
		Catch ex As Exception
			MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
		End Try
	End Function
	Private Sub Save_Click(sender As Object, e As EventArgs) Handles SaveMenu.Click
		' After a successful save, ends edit mode: the layout is restored, AU is dropped and the
		' menus go back to their read-only state.
		If Save() Then
			AU.RestoreLastLayout(True)
			AU = Nothing
			SaveMenu.Visible = False
			قابلتغییرToolStripMenuItem.Visible = True

			درجتاریخبارگیریToolStripMenuItem.Visible = False
			درجتاریختحویلToolStripMenuItem.Visible = False
			بایگانیToolStripMenuItem.Visible = False
			تنظیمتاریخToolStripMenuItem.Visible = False
			نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = False
			GridLayoutManagerCTRL1.GridMenuEnable = True
		End If
	End Sub
	Private Sub FactorListForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
		If AU IsNot Nothing Then
			' Added, deleted or modified rows all count here. No discards the changes, Yes closes
			' only if Save succeeds, and Cancel or any other answer keeps the form open.
			If AU.HasChange(DataRowState.Added Or DataRowState.Deleted Or DataRowState.Modified) Then
				Select Case MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "", Text, "")
					Case MsgBoxResult.No
					Case MsgBoxResult.Yes
						If Not Save() Then e.Cancel = True
					Case Else
						e.Cancel = True
				End Select
			End If
		End If
		If e.Cancel Then Exit Sub
		' The grid is detached from its data and disposed before the form itself is disposed.
		MainGrid.DataSource = Nothing
		MainGrid.Dispose()
		PracticalFunction.DisposeAllDevExpressControls(Me)
		Dispose()
		GC.Collect()
		If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()

	End Sub

	Private Sub LoadFormSetting()
		Try
			' Name plus the grid info id makes the key, so each grid info keeps its own window
			' bounds.
			Dim Key As String = Name & GridLayoutManagerCTRL1.GridInfoObject.Id
			PublicTools.SetFormBounds(Me, Key)
			Menu1.Active()
		Catch ex As Exception
		End Try
	End Sub

	Private Sub SaveFormSetting()

		Try
			Dim Key As String = Name & GridLayoutManagerCTRL1.GridInfoObject.Id
			' Only bounds in the Normal state are stored, so a maximized or minimized size never
			' replaces the saved one.
			If Me.WindowState = FormWindowState.Normal Then
				MySetting.SqlSaveSetting("Interface." & Key & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds), MySetting.SettingType.General)
			End If
		Catch ex As Exception
		End Try
	End Sub

	Private Sub FactorListForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		PublicTools.CustomizeGridApearence(MainGrid)
		' The layout is restored before RefreshData, so the data loads into the chosen layout.
		GridLayoutManagerCTRL1.RestoreDefaultLayout()
		GridLayoutManagerCTRL1.RefreshData()
		ContMenu.Grid = MainGrid
		' The edit item stays disabled unless the user has the InvoiceRowEdit policy.
		ContMenu.MenuItem = عملیاتاسنادToolStripMenuItem
		قابلتغییرToolStripMenuItem.Enabled = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.InvoiceRowEdit, True)
	End Sub

	''' <summary>
	''' Asks for a date defaulting to today. An empty answer cancels, and the value is written to
	''' PaymentDate on every selected row only if it passes the Shamsi date check. The two handlers
	''' below do the same for RecivedDate and DelivaredDate.
	''' </summary>
	Private Sub تنظیمتاریخToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تنظیمتاریخToolStripMenuItem.Click
		Dim D As String = MyInput.MyInputBox(My.Resources.GetDateMsg, AppVar.TodayDate, "", Nothing, Nothing)
		If D = "" Then Exit Sub
		If LocalSets.MYDate.IsitShamsiDate(D, True) Then
			PublicTools.SetGridValue(MainGridView, MainGridView.GetSelectedRows, "PaymentDate", D)
		End If
	End Sub
	Private Sub درجتاریختحویلToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles درجتاریختحویلToolStripMenuItem.Click
		Dim D As String = MyInput.MyInputBox(My.Resources.GetDateMsg, AppVar.TodayDate, "", Nothing, Nothing)
		If D = "" Then Exit Sub
		If LocalSets.MYDate.IsitShamsiDate(D, True) Then
			PublicTools.SetGridValue(MainGridView, MainGridView.GetSelectedRows, "RecivedDate", D)
		End If
	End Sub

	Private Sub درجتاریخبارگیریToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles درجتاریخبارگیریToolStripMenuItem.Click
		Dim D As String = MyInput.MyInputBox(My.Resources.GetDateMsg, AppVar.TodayDate, "", Nothing, Nothing)
		If D = "" Then Exit Sub
		If LocalSets.MYDate.IsitShamsiDate(D, True) Then
			PublicTools.SetGridValue(MainGridView, MainGridView.GetSelectedRows, "DelivaredDate", D)
		End If
	End Sub

	Private Sub بایگانیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles بایگانیToolStripMenuItem.Click

		' Nothing from the archive-name prompt means the user cancelled, so no row is changed.
		Dim D As String = PublicTools.GetDocRowsArchiveName(AppVar.TodayDate)
		If D Is Nothing Then Exit Sub
		PublicTools.SetGridValue(MainGridView, MainGridView.GetSelectedRows, "ArchiveName", D)
	End Sub
	''' <summary>
	''' Returns 0 when there is no focused row or when its InvoiceSerialNo cannot be read as an
	''' Integer.
	''' </summary>
	Private Function SelectedCode() As Integer
		Try
			SelectedCode = MainGridView.GetFocusedRowCellValue("InvoiceSerialNo")
		Catch ex As Exception
			SelectedCode = 0
		End Try
	End Function
	Private Sub ContMenu_GetFactorCode(ByRef Code As Integer) Handles ContMenu.GetFactorCode
		' Unlike SelectedCode, this handler has no fallback, so a failed read raises its error to
		' the caller.
		Code = MainGridView.GetFocusedRowCellValue("InvoiceSerialNo")
	End Sub
	Private Sub چاپفاکتورهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپفاکتورهاToolStripMenuItem.Click
		Try
			' GetUpperBound is one less than the selected count, so confirmation is asked from
			' five rows up; with 5 rows the bound is 4, and 4 > 3.
			If MainGridView.GetSelectedRows.GetUpperBound(0) > 3 Then
				If MyMsgBox(My.Resources.AllDocPrintWarning, MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Ok Then Exit Sub
			End If

			For i = 0 To MainGridView.GetSelectedRows.GetUpperBound(0)
				Dim A As Integer = MainGridView.GetRowCellValue(MainGridView.GetSelectedRows(i), "InvoiceSerialNo")
				' Prints each invoice on its own; an exception stops the loop, so later rows are
				' not printed.
				PrintFactorSystem.PrintFactor(New InvoiceCls(A, 0), False, Nothing)
			Next

		Catch ex As Exception
			MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
		End Try
	End Sub

	Private Sub GridLayoutManagerCTRL1_DataSourceChange(ByVal Cmd As PelvaVel.MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
		If AU IsNot Nothing Then
			' Only modified rows trigger the prompt here. Setting Cancel to True stops the data
			' source change.
			If AU.HasChange(DataRowState.Modified) Then
				Select Case MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "", Text, "")
					Case MsgBoxResult.No
					Case MsgBoxResult.Yes
						If Not Save() Then Cancel = True
					Case Else
						Cancel = True
				End Select
			End If
		End If
	End Sub
	Private Sub چاپحوالهانبارToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپحوالهانبارToolStripMenuItem.Click
		If MainGridView.SelectedRowsCount = 0 Then Exit Sub
		Try
			' Empties the shared serial table first, so only the current selection is filled in
			' before printing.
			Dim Cmd As New PelvaVel.MySqlServer.CustomCommand("delete from InvoiceSerialForHavaleh ", Nothing, CommandType.Text, Nothing, False, False, 0)
			Try
				Cmd.Execute(False)
			Finally
				Cmd.Dispose()
			End Try

			For i = 0 To MainGridView.GetSelectedRows.GetUpperBound(0)
				Dim A As Integer = DataTools.NullFilter(MainGridView.GetRowCellValue(MainGridView.GetSelectedRows(i), "InvoiceSerialNo"), 0)
				' A null serial becomes 0 through NullFilter and is skipped here.
				If A > 0 Then
					Cmd = New PelvaVel.MySqlServer.CustomCommand("insert into InvoiceSerialForHavaleh ([InvoiceSerial]) values(" + A.ToString + ")", Nothing, CommandType.Text, Nothing, False, False, 0)
					Try
						Cmd.Execute(True)
					Finally
						Cmd.Dispose()
					End Try
				End If
			Next
			PrintHavalehAnbar.PrintHavaleh(Nothing)
		Catch ex As Exception
			MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
		End Try
	End Sub

	Private Sub قابلتغییرToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles قابلتغییرToolStripMenuItem.Click
		Try
			' Starts edit mode on the grid, using "STPInvoiceHeader-SomeEdit" with InvoiceSerialNo
			' as the key column.
			AutoUpdateTable.InitializeAutoUpdate(AU, MainGridView, "STPInvoiceHeader-SomeEdit", "InvoiceSerialNo", "", True, Nothing, Nothing)
			AU.MakeGridEditable(False)
			AU.SetDatatable(MainGrid.DataSource)
			SaveMenu.Visible = True
			قابلتغییرToolStripMenuItem.Visible = False

			درجتاریخبارگیریToolStripMenuItem.Visible = True
			درجتاریختحویلToolStripMenuItem.Visible = True
			بایگانیToolStripMenuItem.Visible = True
			تنظیمتاریخToolStripMenuItem.Visible = True
			نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = True
			' Turns off the grid menu while editing; Save_Click turns it back on.
			GridLayoutManagerCTRL1.GridMenuEnable = False


		Catch ex As Exception
			' If starting edit mode fails partway, the layout is undone and AU is cleared, so the
			' form stays read-only.
			If AU IsNot Nothing Then AU.RestoreLastLayout(True)
			AU = Nothing
			MyErrorMsgBox(ex, My.Resources.NotPosibleToEditTableErr, False, "")
		End Try

	End Sub

	Private Sub نوشتاطلاعاتجمعیدرستونToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Click
		AutoUpdateTable.FillSelectedColByValue(MainGridView, Nothing)
	End Sub

	Private Sub CreateDistributionList_Click(sender As Object, e As EventArgs) Handles CreateDistributionList.Click
		If MainGridView.SelectedRowsCount = 0 Then Exit Sub
		Try
			' The array size is the upper bound, so there is one slot for each selected row.
			Dim InvList(MainGridView.GetSelectedRows.GetUpperBound(0)) As Integer

			Dim AddWin As New DistributionCls
			For i = 0 To MainGridView.GetSelectedRows.GetUpperBound(0)
				' Null serials are kept as 0 here, unlike the warehouse print, which skips them.
				InvList(i) = DataTools.NullFilter(MainGridView.GetRowCellValue(MainGridView.GetSelectedRows(i), "InvoiceSerialNo"), 0)
			Next

			DistributionForm.CustomShow(InvList)
		Catch ex As Exception
			MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
		End Try
	End Sub
End Class
