' Shows a grid-based MDI list, described by a grid definition, with printing and a switchable edit
' mode. CustomShow reuses an open instance with the same grid Id or creates one, and Load then
' restores its layout and data. Clicking the edit item creates an AutoUpdateTable bound to the
' grid's DataTable. The date, archive and bulk-fill items then write into selected rows, and Save
' pushes the changes and returns the form to read-only. Closing the form or switching the data
' source while changes are pending asks whether to save first, and window bounds are stored per
' form name plus grid Id.
Option Compare Text
Imports System.Reflection
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Drawing.Printing
Imports Belroro.net.GridInfosManager
Imports PelvaVel.ProgramSetting
Imports PelvaVel.myTools
Imports PelvaVel.MySqlServer
Imports Belroro.net.AutoUpdateTable
Imports PelvaVel.PublicTools
Imports PelvaVel.MyMsg
Imports PelvaVel.MyInput
Imports PelvaVel.LocalSets
Imports System.Math
Imports Belroro.net.InvoiceCls
Public Class InventoryListForm

    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
#Region " Row Color Setting "

    ''' <summary>
    ''' Setting of rows color
    ''' </summary>

    Private Sub GridSettings()
        ' Any exception is swallowed, so the grid simply goes without the highlight and the layout
        ' change is not interrupted.
        Try
            ' Transparent switches the highlight off, so no condition is added.
            If ProgramSetting.Appearance.TempInvoiceColor <> Drawing.Color.Transparent Then
                ' Matches rows whose IsTemp cell equals True and, through ApplyToRow, paints the
                ' whole row rather than only that cell.
                Dim FC As New DevExpress.XtraGrid.StyleFormatCondition With
                {
                    .Condition = DevExpress.XtraGrid.FormatConditionEnum.Equal,
                    .Value1 = True
                }
                FC.Appearance.BackColor = ProgramSetting.Appearance.TempInvoiceColor
                FC.Appearance.Options.UseBackColor = True
                FC.Column = MainGridView.Columns("IsTemp")
                FC.ApplyToRow = True
                MainGridView.FormatConditions.Add(FC)
            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Re-applies the temporary-row highlight each time the layout manager reports a change, so the
    ''' condition refers to the grid's current columns.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged
        GridSettings()
    End Sub

    ''' <summary>
    ''' Custom Showform with the given grid informations
    ''' </summary>
    Public Shared Sub CustomShow(Optional GIM As GridInfosCLS = Nothing)
        ' The new form is built first so FindForm can look for open forms of the same type; it is
        ' closed again whenever an existing instance is reused.
        Dim frm As New InventoryListForm

        Try
            '------------------------------------------------------------------------Detect Grid Info
            If GIM Is Nothing Then
                ' Without a definition the default "InventoryList" one is used, so every later Id
                ' comparison has a value.
                GIM = New GridInfosManager("InventoryList", Nothing).DefaultGridInfo
            End If
            '-------------------------------------------------------------Activate Same Form if Exist
            Try
                ' A non-matching active child makes the cast fail, and with no active child t is
                ' Nothing; either way control falls into the Catch search. A matching Id means the
                ' requested list is already in front, so nothing new opens.
                Dim t As InventoryListForm = CType(AppVar.MainMIDIForm.ActiveMdiChild, InventoryListForm)
                If t.GridLayoutManagerCTRL1.GridInfoObject.Id <> GIM.Id Then
                    ' A different Id deliberately jumps to the Catch branch so that all open
                    ' instances are searched.
                    Throw New Exception()
                Else
                    frm.Close()
                    Return
                End If
            Catch
                Dim GC As Collection = PelvaVel.GDI.FindForm(My.Application.OpenForms, frm, True)
                ' Reuses the first open instance with the same grid Id. For example, requesting Id
                ' 5 while a minimised Id 5 list exists restores it instead of opening a second
                ' one.
                For Each ChildForm As InventoryListForm In GC
                    If ChildForm.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id Then
                        ChildForm.WindowState = FormWindowState.Normal
                        ChildForm.Show()
                        ChildForm.Focus()
                        frm.Close()
                        Return
                    End If
                Next

            End Try

            ' Reached only when no instance matches. The definition is assigned before Show so
            ' that Load restores that layout and data.
            frm.GridLayoutManagerCTRL1.GridInfoObject = GIM
            '---------------------------------------------------------------------------------Show Form
            frm.MdiParent = AppVar.MainMIDIForm
            frm.Text = GIM.DisplayName
            frm.Show()
            ' Bounds are applied after Show, under a key built from the form Name plus the grid
            ' Id.
            frm.LoadFormSetting()
            GridLayoutManagerCTRL.FocusFirstCol(frm.MainGridView)
            GridLayoutManagerCTRL.FocusLastRow(frm.MainGridView)

        Catch ex As Exception
            ' On any failure the unshown form is disposed so it does not linger.
            frm.Dispose()
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, MethodBase.GetCurrentMethod))
        End Try

    End Sub
    Private WithEvents ContMenu As New FlexibleDetailContextMenu
    Private Sub GridView_DataSourceChanged(sender As Object, e As EventArgs) Handles MainGridView.DataSourceChanged
        ' While editing, AU is rebound to the grid's new DataTable so that saves act on the rows
        ' on screen.
        If AU IsNot Nothing Then AU.SetDatatable(CType(MainGrid.DataSource, DataTable))

    End Sub
    Private Sub معکوسکردنانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles معکوسکردنانتخابهاToolStripMenuItem.Click
        ' Toggles every visible row, so selected rows become unselected and the others become
        ' selected.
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
    Private Sub GridControl1_DataSourceChanged(sender As Object, e As EventArgs) Handles MainGrid.DataSourceChanged
    End Sub
    ''' <summary>
    ''' Returns True only when AU.Save completes and the table reports no row errors; any exception
    ''' shows a message and returns False.
    ''' </summary>
    Private Function Save() As Boolean
        Try
            ' CloseEditor and UpdateCurrentRow push an open cell edit into the DataTable first;
            ' without them the last typed value would miss AU.Save.
            MainGridView.CloseEditor()
            MainGridView.UpdateCurrentRow()
            AU.Save()
            Dim DT As DataTable = CType(MainGrid.DataSource, DataTable)
            ' Each failing row's RowError is listed for the user, and False keeps the caller in
            ' edit mode or keeps the form from closing.
            If DT.HasErrors Then
                Dim ErrC As New Collection
                Dim RR() As DataRow = CType(MainGrid.DataSource, DataTable).GetErrors
                For Each row As DataRow In RR
                    ErrC.Add(row.RowError)
                Next
                MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, ErrC)
            Else
                Return True
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, MethodBase.GetCurrentMethod))
        End Try
        Return False
    End Function
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles SaveMenu.Click
        If Save() Then
            ' Leaves edit mode, the inverse of the edit item click. It restores the layout and
            ' clears AU so the data-source and closing checks skip it, then brings back the
            ' read-only menus and the grid menu.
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
    Private Sub FactorListForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only added, deleted or modified rows count as pending. No closes without saving, Yes
        ' closes only if Save succeeds, and Cancel (the default through DefaultButton3) keeps the
        ' form open.
        If AU IsNot Nothing AndAlso AU.HasChange(DataRowState.Added Or DataRowState.Deleted Or DataRowState.Modified) Then

            Dim Ms As MsgBoxResult = MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton3, "", Text)
            If Ms = MsgBoxResult.No Then
            ElseIf Ms = MsgBoxResult.Yes Then
                If Not Save() Then
                    e.Cancel = True
                End If
            Else
                e.Cancel = True
            End If
        End If
        ' Runs after the prompt whatever the answer, whenever the program setting is on.
        If ProgramSetting.Program.SaveFormOnExit Then
            SaveFormSetting()
        End If
    End Sub

    Private Sub LoadFormSetting()

        Try
            ' Name "InventoryListForm" with Id 7 gives "InventoryListForm7", so each grid
            ' definition keeps its own window size; errors leave the default bounds.
            Dim FormName As String = Me.Name & CType(GridLayoutManagerCTRL1.GridInfoObject.Id, String)
            SetFormBounds(Me, FormName)
            Menu1.Active()

        Catch ex As Exception

        End Try

    End Sub
    Private Sub SaveFormSetting()
        Try
            Dim FormName As String = Me.Name & CType(GridLayoutManagerCTRL1.GridInfoObject.Id, String)
            ' Saving only in Normal state keeps maximised or minimised bounds from overwriting the
            ' restored size.
            If Me.WindowState = FormWindowState.Normal Then
                PelvaVel.MySetting.SqlSaveSetting("Interface." & FormName & "Bound", PelvaVel.MySetting.ConvertBoundToSrting(Me.Bounds))
            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub FactorListForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Appearance and default layout come before RefreshData so the data loads into the
        ' restored layout. The edit item is enabled only for users with the InvoiceRowEdit policy.
        CustomizeGridApearence(MainGrid)
        GridLayoutManagerCTRL1.RestoreDefaultLayout()
        GridLayoutManagerCTRL1.RefreshData()
        ContMenu.Grid = MainGrid
        ContMenu.MenuItem = عملیاتاسنادToolStripMenuItem
        قابلتغییرToolStripMenuItem.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.InvoiceRowEdit, True)
    End Sub
    Private Sub تنظیمتاریخToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تنظیمتاریخToolStripMenuItem.Click

        ' Empty input cancels, and a value failing IsitShamsiDate is dropped silently; otherwise
        ' it goes into PaymentDate of every selected row.
        Dim BP As String = MyInputBox(My.Resources.GetDateMsg, AppVar.TodayDate)
        If BP = "" Then Return
        If MYDate.IsitShamsiDate(BP) Then
            SetGridValue(MainGridView, MainGridView.GetSelectedRows, "PaymentDate", BP)
        End If
    End Sub
    Private Sub درجتاریختحویلToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles درجتاریختحویلToolStripMenuItem.Click

        ' Same flow as the PaymentDate item, but it writes RecivedDate.
        Dim BP As String = MyInputBox(My.Resources.GetDateMsg, AppVar.TodayDate)
        If BP = "" Then Return
        If MYDate.IsitShamsiDate(BP) Then
            SetGridValue(MainGridView, MainGridView.GetSelectedRows, "RecivedDate", BP)
        End If
    End Sub
    Private Sub درجتاریخبارگیریToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles درجتاریخبارگیریToolStripMenuItem.Click

        ' Same flow, but it writes DelivaredDate.
        Dim BP As String = MyInputBox(My.Resources.GetDateMsg, AppVar.TodayDate)
        If BP = "" Then Return
        If MYDate.IsitShamsiDate(BP) Then
            SetGridValue(MainGridView, MainGridView.GetSelectedRows, "DelivaredDate", BP)
        End If
    End Sub
    Private Sub بایگانیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles بایگانیToolStripMenuItem.Click
        ' Nothing from GetDocRowsArchiveName aborts; otherwise the name goes into ArchiveName of
        ' every selected row.
        Dim Ar As String = GetDocRowsArchiveName(AppVar.TodayDate)
        If Ar Is Nothing Then Return
        SetGridValue(MainGridView, MainGridView.GetSelectedRows, "ArchiveName", Ar)

    End Sub
    Private Function SelectedCode() As Integer
        Try
            ' A failed conversion returns Nothing, which as an Integer is 0.
            Return CType(MainGridView.GetFocusedRowCellValue("InventorySerial"), Integer)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Sub ContMenu_GetTransferCode(ByRef Code As Integer) Handles ContMenu.GetInventoryCode
        ' Hands the focused row's InventorySerial to the context menu through the ByRef argument.
        Code = CType(MainGridView.GetFocusedRowCellValue("InventorySerial"), Integer)
    End Sub


    Private Sub چاپفاکتورهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپفاکتورهاToolStripMenuItem.Click
        Try
            ' GetUpperBound is count minus one, so five rows (4 > 3) ask for confirmation and
            ' anything but OK stops; four or fewer print at once.
            If MainGridView.GetSelectedRows.GetUpperBound(0) > 3 Then
                If MyMsgBox(My.Resources.AllDocPrintWarning, MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Ok Then
                    Return
                End If
            End If
            For i As Integer = 0 To MainGridView.GetSelectedRows.GetUpperBound(0)
                ' One InvoiceCls per selected row's InventorySerial is printed, in selection
                ' order.
                Dim DocSerial As Integer = CType(MainGridView.GetRowCellValue(MainGridView.GetSelectedRows()(i), "InventorySerial"), Integer)
                PrintFactorSystem.PrintFactor(New InvoiceCls(DocSerial))
            Next
        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, MethodBase.GetCurrentMethod))
        End Try

    End Sub

    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        ' Before the layout manager swaps the data source, modified rows trigger a prompt. Cancel
        ' or a failed Save sets Cancel so the current data stays. Only Modified is tested here,
        ' while closing also counts added and deleted rows.
        If AU IsNot Nothing AndAlso AU.HasChange(DataRowState.Modified) Then
            Dim Ms As MsgBoxResult = MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton3, "", Text)
            If Ms = MsgBoxResult.No Then
            ElseIf Ms = MsgBoxResult.Yes Then
                If Not Save() Then
                    Cancel = True
                End If
            Else
                Cancel = True
            End If
        End If
    End Sub

    Private Sub چاپحوالهانبارToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپحوالهانبارToolStripMenuItem.Click

        If MainGridView.SelectedRowsCount = 0 Then Exit Sub
        Try
            ' Emptying the table first leaves it holding only the serials of this print run.
            Dim Cmd As New CustomCommand("delete from InvoiceSerialForHavaleh ")
            Cmd.Execute()
            For i As Integer = 0 To MainGridView.GetSelectedRows.GetUpperBound(0)
                ' NullFilter turns an empty TransferSerialNo into 0, and rows at 0 or below are
                ' skipped.
                Dim Ser As Integer = CType(NullFilter(MainGridView.GetRowCellValue(MainGridView.GetSelectedRows()(i), "TransferSerialNo"), 0), Integer)
                If Ser > 0 Then
                    '---------------------------------------------------------------------------- Save it to DataBase
                    Cmd = New CustomCommand("insert into InvoiceSerialForHavaleh ([InvoiceSerial]) values(" & Ser.ToString & ")")
                    Cmd.Execute(True)

                End If
            Next
            Cmd.Dispose()

            ' Called only after the serial table has been filled.
            PrintHavalehAnbar.PrintHavaleh()

        Catch ex As Exception
            MyErrorMsgBox(ex, , , EmailErrMsg(ex, MethodBase.GetCurrentMethod))
        End Try

    End Sub
    ''' <summary>
    ''' Set only between the edit item click and a successful save; the data-source and closing
    ''' checks test it for Nothing first.
    ''' </summary>
    Private WithEvents AU As AutoUpdateTable

    Private Sub قابلتغییرToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles قابلتغییرToolStripMenuItem.Click


        Try
            ' Binds AU to "STPInvoiceHeader-SomeEdit" keyed on InvoiceSerialNo, makes the grid
            ' editable and attaches the current DataTable. It then shows the edit-only items and
            ' disables the grid menu; on failure the layout is restored and AU cleared, so the
            ' form stays read-only.
            InitializeAutoUpdate(AU, MainGridView, "STPInvoiceHeader-SomeEdit", "InvoiceSerialNo")
            AU.MakeGridEditable()
            AU.SetDatatable(CType(MainGrid.DataSource, DataTable))
            SaveMenu.Visible = True
            قابلتغییرToolStripMenuItem.Visible = False
            درجتاریخبارگیریToolStripMenuItem.Visible = True
            درجتاریختحویلToolStripMenuItem.Visible = True
            بایگانیToolStripMenuItem.Visible = True
            تنظیمتاریخToolStripMenuItem.Visible = True
            نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = True
            GridLayoutManagerCTRL1.GridMenuEnable = False

        Catch ex As Exception
            If AU IsNot Nothing Then
                AU.RestoreLastLayout(True)
            End If
            AU = Nothing
            MyErrorMsgBox(ex, My.Resources.NotPosibleToEditTableErr)
        End Try
    End Sub

    Private Sub نوشتاطلاعاتجمعیدرستونToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Click
        ' Delegates filling the selected cells of a column with one value to AutoUpdateTable.
        AutoUpdateTable.FillSelectedColByValue(MainGridView)
    End Sub
End Class
