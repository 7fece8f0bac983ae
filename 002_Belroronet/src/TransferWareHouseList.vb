' Lists warehouse transfer records in a DevExpress grid inside an MDI child form, with a separate
' edit mode for some of the header fields. CustomShow opens one form per grid-info Id, or brings
' an existing one forward, and the Load handler restores the layout and loads the data. Choosing
' the editable item creates the AutoUpdateTable AU over the grid's DataTable and shows the date,
' archive and fill menus. Saving clears AU and hides those menus again. While AU exists, closing
' the form or changing the data source first asks whether to save. Option Compare Text makes
' string comparisons such as Res = "" ignore case.
Option Compare Text
Imports CommonSqlServer
Imports PelvaVel.MySqlServer
Imports PelvaVel.myTools
Imports PelvaVel.PrintFactorSystem
Public Class TransferWareHouseList

    Public ChildFormProperties As FormTools.ChildFormProperties = New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
    ''' <summary>
    ''' Nothing outside edit mode; the closing and data-source handlers use this to decide whether
    ''' to look for unsaved changes.
    ''' </summary>
    Private WithEvents AU As AutoUpdateTable
    Private WithEvents ContMenu As FlexibleDetailContextMenu = New FlexibleDetailContextMenu

    ''' <summary>
    ''' Colours the whole row in the configured temporary-invoice colour wherever ISMovaghat equals
    ''' True; a Transparent setting adds no rule. Any failure, such as a missing column, is
    ''' swallowed so the grid still shows.
    ''' </summary>
    Private Sub GridSettings()
        Try
            If ProgramSetting.Appearance.TempInvoiceColor <> Color.Transparent Then
                Dim FC As New DevExpress.XtraGrid.StyleFormatCondition
                FC.Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal
                FC.Value1 = True
                FC.Appearance.BackColor = ProgramSetting.Appearance.TempInvoiceColor
                FC.Appearance.Options.UseBackColor = True
                FC.Column = Me.MainGridView.Columns("ISMovaghat")
                FC.ApplyToRow = True
                Me.MainGridView.FormatConditions.Add(FC)
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reapplies the row colouring after every layout change.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged
        Me.GridSettings()
    End Sub
    ''' <summary>
    ''' When no grid info is passed, the default one for "TransferWareHouseList" is used.
    ''' </summary>
    Public Shared Sub CustomShow(Optional GIM As GridInfosManager.GridInfosCLS = Nothing)
        Dim Frm As TransferWareHouseList = New TransferWareHouseList
        Try
            If GIM Is Nothing Then GIM = New GridInfosManager("TransferWareHouseList", Nothing).DefaultGridInfo()
            Dim Parent As TransferWareHouseList
            Try
                ' Any of three cases lands in the Catch: the active child is another form type
                ' (cast fails), there is no active child (Nothing, so the next line throws), or
                ' the Id differs. Only a matching active form exits here.
                Parent = CType(AppVar.MainMIDIForm.ActiveMdiChild, TransferWareHouseList)
                If Not Parent.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id Then Throw New Exception
                Frm.Close()
                Exit Sub
            Catch ex As Exception
                ' Looks through the open forms of this type for one showing the same grid info; if
                ' one is found it is restored and focused, and the unused new instance is closed.
                Dim col As Collection = CType(Global.PelvaVel.GDI.FindForm(My.Application.OpenForms, Frm, True), Collection)
                For Each CF As TransferWareHouseList In col
                    If CF.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id Then
                        CF.WindowState = FormWindowState.Normal
                        CF.Show()
                        CF.Focus()
                        Frm.Close()
                        Exit Sub
                    End If
                Next
            End Try

            ' GridInfoObject is set before Show because the Load handler restores the layout and
            ' data for it, and LoadFormSetting builds its bounds key from its Id.
            Frm.GridLayoutManagerCTRL1.GridInfoObject = GIM
            Frm.MdiParent = AppVar.MainMIDIForm
            Frm.Show()
            Frm.LoadFormSetting()
            GridLayoutManagerCTRL.FocusFirstCol(Frm.MainGridView)
            GridLayoutManagerCTRL.FocusLastRow(Frm.MainGridView)
        Catch ex As Exception
            ' On any failure the half-built form is disposed before the error is reported.
            Frm.Dispose()
            Global.PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Keeps AU pointed at the current DataTable when a refresh replaces it during edit mode.
    ''' </summary>
    Private Sub GridView_DataSourceChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainGridView.DataSourceChanged
        If AU IsNot Nothing Then AU.SetDatatable(CType(MainGrid.DataSource, DataTable))
    End Sub

    Private Sub معکوسکردنانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles معکوسکردنانتخابهاToolStripMenuItem.Click
        ' Inverts selection for every row the view currently shows, including rows only visible
        ' after grouping or filtering.
        For i As Integer = 0 To MainGridView.RowCount - 1
            MainGridView.InvertRowSelection(i)
        Next
    End Sub

    Private Sub کپیدرحافظهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles کپیدرحافظهToolStripMenuItem.Click
        MainGridView.CopyToClipboard()
    End Sub

    Private Sub حذفموقتانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles حذفموقتانتخابهاToolStripMenuItem.Click
        MainGridView.DeleteSelectedRows()
    End Sub

    Private Sub GridControl1_DataSourceChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MainGrid.DataSourceChanged
    End Sub

    ''' <summary>
    ''' Returns True only when AU.Save leaves no row errors. If an exception occurs, it is shown and
    ''' the function returns the Boolean default, False. Callers reach it only while AU is set.
    ''' </summary>
    Private Function Save() As Boolean
        Try
            ' Commits the cell being edited and the focused row into the DataTable, so AU.Save
            ' also sees the last typed value.
            MainGridView.CloseEditor()
            MainGridView.UpdateCurrentRow()
            AU.Save()
            Dim DT As DataTable = CType(MainGrid.DataSource, DataTable)
            ' Collects every row's RowError into one message, so the user sees all failed rows
            ' together.
            If DT.HasErrors Then
                Dim Col As New Collection
                Dim Errors As DataRow() = CType(Me.MainGrid.DataSource, DataTable).GetErrors()
                For Each Row As DataRow In Errors
                    Col.Add(Row.RowError)
                Next
                Global.PelvaVel.MyMsg.MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, Col, Nothing)
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Global.PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Function

    ''' <summary>
    ''' After a successful save, the layout is restored and AU is cleared, which returns the form to
    ''' view mode. The menu changes mirror those made when edit mode starts.
    ''' </summary>
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles SaveMenu.Click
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
            Me.GridLayoutManagerCTRL1.GridMenuEnable = True
        End If
    End Sub
    ''' <summary>
    ''' Yes closes only if Save succeeds. No closes and discards the changes. Cancel, which is the
    ''' default button, keeps the form open.
    ''' </summary>
    Private Sub FactorListForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If AU IsNot Nothing Then
            If AU.HasChange(DataRowState.Added Or DataRowState.Deleted Or DataRowState.Modified) Then
                Select Case Global.PelvaVel.MyMsg.MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "", Me.Text, "")
                    Case MsgBoxResult.No
                    Case MsgBoxResult.Yes
                        If Not Save() Then e.Cancel = True
                    Case Else
                        e.Cancel = True
                End Select
            End If
        End If
        ' Runs even when the close was cancelled above.
        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()
    End Sub

    Private Sub LoadFormSetting()
        Try
            ' The key combines the form name with the grid-info Id, so each grid layout keeps its
            ' own window bounds; SaveFormSetting writes under the same key.
            Dim Id As String = Me.Name & GridLayoutManagerCTRL1.GridInfoObject.Id
            PublicTools.SetFormBounds(Me, Id)
            Me.Menu1.Active()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SaveFormSetting()
        Try
            Dim Id As String = Me.Name & GridLayoutManagerCTRL1.GridInfoObject.Id
            ' Bounds are stored only in the Normal window state, so a maximized or minimized
            ' window does not overwrite the saved size.
            If Me.WindowState = FormWindowState.Normal Then Global.PelvaVel.MySetting.SqlSaveSetting("Interface." + Id + "Bound", Global.PelvaVel.MySetting.ConvertBoundToSrting(Me.Bounds), Global.PelvaVel.MySetting.SettingType.Interface)
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Binds the detail context menu to the grid and its menu item. The editable item is enabled
    ''' only when the InvoiceRowEdit policy allows it.
    ''' </summary>
    Private Sub FactorListForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PublicTools.CustomizeGridApearence(MainGrid)
        GridLayoutManagerCTRL1.RestoreDefaultLayout()
        GridLayoutManagerCTRL1.RefreshData()
        ContMenu.Grid = MainGrid
        ContMenu.MenuItem = عملیاتاسنادToolStripMenuItem
        قابلتغییرToolStripMenuItem.Enabled = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.InvoiceRowEdit, True)
    End Sub

    Private Sub تنظیمتاریخToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تنظیمتاریخToolStripMenuItem.Click
        ' Defaults to today. An empty answer cancels. A value that is not a valid Shamsi date is
        ' ignored without a message; a valid one is written to PaymentDate in every selected row.
        Dim Res As String = CStr(Global.PelvaVel.MyInput.MyInputBox(My.Resources.GetDateMsg, AppVar.TodayDate, "", Nothing, Nothing))
        If Res = "" Then Exit Sub
        If Global.PelvaVel.LocalSets.MYDate.IsitShamsiDate(Res, True) Then
            PublicTools.SetGridValue(MainGridView, MainGridView.GetSelectedRows(), "PaymentDate", Res)
        End If
    End Sub

    Private Sub درجتاریختحویلToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles درجتاریختحویلToolStripMenuItem.Click
        ' Same flow as the date item above, but writes to RecivedDate.
        Dim Res As String = CStr(Global.PelvaVel.MyInput.MyInputBox(My.Resources.GetDateMsg, AppVar.TodayDate, "", Nothing, Nothing))
        If Res = "" Then Exit Sub
        If Global.PelvaVel.LocalSets.MYDate.IsitShamsiDate(Res, True) Then
            PublicTools.SetGridValue(MainGridView, MainGridView.GetSelectedRows(), "RecivedDate", Res)
        End If
    End Sub

    Private Sub درجتاریخبارگیریToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles درجتاریخبارگیریToolStripMenuItem.Click
        ' Same flow again, writing to DelivaredDate.
        Dim Res As String = CStr(Global.PelvaVel.MyInput.MyInputBox(My.Resources.GetDateMsg, AppVar.TodayDate, "", Nothing, Nothing))
        If Res = "" Then Exit Sub
        If Global.PelvaVel.LocalSets.MYDate.IsitShamsiDate(Res, True) Then
            PublicTools.SetGridValue(MainGridView, MainGridView.GetSelectedRows(), "DelivaredDate", Res)
        End If
    End Sub

    Private Sub بایگانیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles بایگانیToolStripMenuItem.Click
        ' Nothing means the archive-name prompt was cancelled, so no rows change.
        Dim Res As String = CStr(PublicTools.GetDocRowsArchiveName(AppVar.TodayDate))
        If Res Is Nothing Then Exit Sub
        PublicTools.SetGridValue(MainGridView, MainGridView.GetSelectedRows(), "ArchiveName", Res)
    End Sub
    ''' <summary>
    ''' Returns 0 when the focused row's TransferSerialNo cannot be converted, for example a DBNull
    ''' value.
    ''' </summary>
    Private Function SelectedCode() As Integer
        Try
            Return CInt(MainGridView.GetFocusedRowCellValue("TransferSerialNo"))
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Sub ContMenu_GetTransferCode(ByRef Code As Integer) Handles ContMenu.GetTransferCode
        ' Has no fallback, so a value CInt cannot convert raises an exception.
        Code = CInt(MainGridView.GetFocusedRowCellValue("TransferSerialNo"))
    End Sub

    Private Sub چاپفاکتورهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپفاکتورهاToolStripMenuItem.Click
        Try
            ' GetUpperBound is the last index, so the warning appears from five selected rows
            ' (upper bound 4) upward.
            If MainGridView.GetSelectedRows.GetUpperBound(0) > 3 Then
                If Not Global.PelvaVel.MyMsg.MyMsgBox(My.Resources.AllDocPrintWarning, MsgBoxStyle.Question + MsgBoxStyle.OkCancel + MsgBoxStyle.DefaultButton2, "", Nothing, "") = MsgBoxResult.Ok Then Exit Sub
            End If
            ' Prints one invoice per selected row, keyed by its TransferSerialNo. An exception
            ' stops the remaining prints.
            For i As Integer = 0 To MainGridView.GetSelectedRows.GetUpperBound(0)
                Dim Code As Integer = CInt(MainGridView.GetRowCellValue(MainGridView.GetSelectedRows(i), "TransferSerialNo"))
                PrintFactorSystem.PrintFactor(New InvoiceCls(Code, 0), False, Nothing)
            Next
        Catch ex As Exception
            Global.PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Before a data-source change, this asks only about Modified rows, unlike closing, which also
    ''' checks Added and Deleted rows. Setting Cancel keeps the current data; answering No lets the
    ''' change go ahead with AU still active.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL1_DataSourceChange(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        If AU IsNot Nothing Then
            If AU.HasChange(DataRowState.Modified) Then
                Select Case Global.PelvaVel.MyMsg.MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "", Me.Text, "")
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
            ' Empties InvoiceSerialForHavaleh first, so serials from an earlier print do not end
            ' up on this one.
            Dim Cmd As New CustomCommand("delete from InvoiceSerialForHavaleh ", Nothing, CommandType.Text, Nothing, False, False, 0)
            Try
                Cmd.Execute(False)
            Finally
                Cmd.Dispose()
            End Try
            For i = 0 To MainGridView.GetSelectedRows.GetUpperBound(0)
                ' A null serial becomes 0 and is skipped. The value is an Integer before being
                ' joined into the SQL text.
                Dim TransferCode As Integer = CInt(DataTools.NullFilter(MainGridView.GetRowCellValue(MainGridView.GetSelectedRows(i), "TransferSerialNo"), 0))
                If TransferCode > 0 Then
                    Cmd = New CustomCommand("insert into InvoiceSerialForHavaleh ([InvoiceSerial]) values(" & TransferCode.ToString & ")", Nothing, CommandType.Text, Nothing, False, False, 0)
                    Try
                        Cmd.Execute(True)
                    Finally
                        Cmd.Dispose()
                    End Try
                End If
            Next
            ' Prints once, after all selected serials have been inserted.
            PrintHavalehAnbar.PrintHavaleh(Nothing)
        Catch ex As Exception
            Global.PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub قابلتغییرToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles قابلتغییرToolStripMenuItem.Click
        Try
            ' Builds AU over the grid using the "STPInvoiceHeader-SomeEdit" definition with
            ' InvoiceSerialNo as the key column, then binds it to the current DataTable.
            AutoUpdateTable.InitializeAutoUpdate(AU, MainGridView,
                                                "STPInvoiceHeader-SomeEdit",
                                                "InvoiceSerialNo", "", True, Nothing, Nothing)
            AU.MakeGridEditable(False)
            AU.SetDatatable(CType(MainGrid.DataSource, DataTable))
            SaveMenu.Visible = True
            قابلتغییرToolStripMenuItem.Visible = False
            درجتاریخبارگیریToolStripMenuItem.Visible = True
            درجتاریختحویلToolStripMenuItem.Visible = True
            بایگانیToolStripMenuItem.Visible = True
            تنظیمتاریخToolStripMenuItem.Visible = True
            نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = True
            ' The grid menu stays disabled while editing and is re-enabled by a successful save.
            Me.GridLayoutManagerCTRL1.GridMenuEnable = False
        Catch ex As Exception
            ' On failure, any partly built AU is undone and cleared, so the form stays in view
            ' mode.
            If AU IsNot Nothing Then AU.RestoreLastLayout(True)
            AU = Nothing
            Global.PelvaVel.MyMsg.MyErrorMsgBox(ex, My.Resources.NotPosibleToEditTableErr, False, "")
        End Try
    End Sub

    Private Sub نوشتاطلاعاتجمعیدرستونToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Click
        ' Fills the selected column with a value for the selected rows; this item is visible only
        ' in edit mode.
        AutoUpdateTable.FillSelectedColByValue(MainGridView, Nothing)
    End Sub

End Class
