' An MDI child form that lists documents in a grid whose layout and data come from
' GridLayoutManagerCTRL1, keyed by the Id of a grid-info object. CustomShow opens at most one form
' per Id and brings an existing one forward instead of opening a second. The form starts
' read-only. The edit menu item builds an AutoUpdateTable (AU) over the grid's DataTable and shows
' the archive, lock, unlock and column-fill items. Save pushes the changes through AU and, on
' success, clears AU and goes back to the read-only menus. AU being non-Nothing marks edit mode,
' and closing or reloading while it holds changes asks the user to save.
Imports System.Reflection
Imports System.Windows.Forms
Imports DevExpress.Data
Imports DevExpress.LookAndFeel
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Docking
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraVerticalGrid
Imports PelvaVel
Imports PelvaVel.MyMsg

Public Class DocumentListForm

    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
    ''' <summary>
    ''' Set only between a successful edit-mode start and a successful save; handlers test it for
    ''' Nothing to tell whether the grid is editable.
    ''' </summary>
    Private WithEvents AU As AutoUpdateTable
    Private WithEvents ContMenu As New FlexibleDetailContextMenu

    ''' <summary>
    ''' Exceptions are ignored here, so a failure leaves rows without the highlight rather than
    ''' stopping the layout change.
    ''' </summary>
    Private Sub GridSettings()
        Try
            '''''''''''''''''''''''''''''''''''' invoice Temp color
            If ProgramSetting.Appearance.TempInvoiceColor <> Color.Transparent Then
                ' Colors each whole row whose IsTemp column equals True; nothing is added when the
                ' configured color is Transparent.
                Dim BackColorAddCondition As New DevExpress.XtraGrid.StyleFormatCondition
                BackColorAddCondition.Condition = FormatConditionEnum.Equal
                BackColorAddCondition.Value1 = True  'value
                BackColorAddCondition.Appearance.BackColor = ProgramSetting.Appearance.TempInvoiceColor
                BackColorAddCondition.Appearance.Options.UseBackColor = True
                BackColorAddCondition.Column = MainGridView.Columns("IsTemp")
                BackColorAddCondition.ApplyToRow = True
                MainGridView.FormatConditions.Add(BackColorAddCondition)
            End If
            ''''''''''''''''''''''''''''''''''''''''''
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' The new frm is used for the lookup against open forms and becomes the shown form only when
    ''' no form with the same Id is already open.
    ''' </summary>
    Sub CustomShow(GIM As GridInfosManager.GridInfosCLS)

        Dim frm As New DocumentListForm
        Try
            Try
                Dim Af As DocumentListForm
                Af = AppVar.MainMIDIForm.ActiveMdiChild
                ' Throwing here, or failing the cast when the active child is another form type,
                ' sends control to the catch, which searches all open forms.
                If Af.GridLayoutManagerCTRL1.GridInfoObject.Id <> GIM.Id Then Throw New Exception
                Af.Show()
                Af.Focus()
                frm.Close()
                Exit Sub
            Catch ex As Exception
                ' Each form returned is checked by Id; a match is set back to Normal state and
                ' focused, and frm is closed unused.
                Dim FList As Collection = GDI.FindForm(My.Application.OpenForms, frm, True)
                For Each Fitm As DocumentListForm In FList
                    If Fitm.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id Then
                        Fitm.WindowState = FormWindowState.Normal
                        Fitm.Show()
                        Fitm.Focus()
                        frm.Close()
                        Exit Sub
                    End If
                Next
            End Try

            ' GridInfoObject must be set before Show, because Show raises Form_Load, which
            ' restores the layout and loads data for it. The bounds key in LoadFormSetting also
            ' uses its Id.
            frm.GridLayoutManagerCTRL1.GridInfoObject = GIM
            frm.MdiParent = AppVar.MainMIDIForm
            frm.Text = GIM.DisplayName
            frm.Show()
            ' Runs after Show, so the saved bounds replace the size and position the MDI parent
            ' gave on showing.
            frm.LoadFormSetting()
            GridLayoutManagerCTRL.FocusFirstCol(frm.MainGridView)
            GridLayoutManagerCTRL.FocusLastRow(frm.MainGridView)

        Catch ex As Exception
            frm.Dispose()
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try

    End Sub

    ''' <summary>
    ''' Rebinds AU whenever a reload swaps the grid's table during edit mode, so later saves target
    ''' the table actually shown.
    ''' </summary>
    Private Sub GridView_DataSourceChanged(sender As Object, e As EventArgs) Handles MainGridView.DataSourceChanged
        If AU IsNot Nothing Then AU.SetDatatable(MainGrid.DataSource)
    End Sub

    Private Sub معکوسکردنانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles معکوسکردنانتخابهاToolStripMenuItem.Click
        ' Visits every row handle from 0 to RowCount - 1 and flips its selection state, turning
        ' selected rows into unselected and the reverse.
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

    ''' <summary>
    ''' Returns True only when AU.Save leaves no row errors. Row errors or an exception show a
    ''' message and return the default False.
    ''' </summary>
    Private Function Save() As Boolean
        Try
            ' Closing the editor and updating the current row commit the cell being typed into, so
            ' AU.Save sees it.
            MainGridView.CloseEditor()
            MainGridView.UpdateCurrentRow()
            AU.Save()
            If CType(MainGrid.DataSource, DataTable).HasErrors Then
                Dim s As New Collection

                ' For example, two rows failing to update give a list of two RowError texts in one
                ' info box.
                Dim Rows = CType(MainGrid.DataSource, DataTable).GetErrors()
                For Each dr As DataRow In Rows
                    s.Add(dr.RowError)
                Next
                MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, s, Nothing)
                Exit Function
            End If
            Return True
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Function

    Private Sub Save_Click(sender As Object, e As EventArgs) Handles SaveMenu.Click
        ' On success, edit mode is left: the layout is restored, AU is dropped, the edit-only
        ' items are hidden, and the grid menu is enabled again.
        If Save() Then
            AU.RestoreLastLayout(True)
            AU = Nothing
            SaveMenu.Visible = False
            قابلتغییرToolStripMenuItem.Visible = True

            بایگانیToolStripMenuItem.Visible = False
            قفلکردناسنادToolStripMenuItem.Visible = False
            بازکردناسنادToolStripMenuItem.Visible = False
            نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = False

            GridLayoutManagerCTRL1.GridMenuEnable = True
        End If
    End Sub

    Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If AU IsNot Nothing Then
            ' Added, deleted and modified rows all count. Yes saves and keeps the form open if
            ' saving fails, No discards the changes, and any other answer cancels the close.
            If AU.HasChange(DataRowState.Added Or DataRowState.Deleted Or DataRowState.Modified) Then
                Select Case (MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.Question + MsgBoxStyle.DefaultButton3 + MsgBoxStyle.YesNoCancel, "", Text, ""))
                    Case MsgBoxResult.Yes
                        If Not Save() Then e.Cancel = True
                    Case MsgBoxResult.No
                    Case Else
                        e.Cancel = True
                End Select
            End If
        End If

        ' Runs after the prompt whether or not the close was cancelled.
        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()

    End Sub

    Private Sub LoadFormSetting()
        Try
            ' The key joins the form Name and the grid Id, so each grid definition keeps its own
            ' window bounds.
            Dim STR As String = Me.Name & GridLayoutManagerCTRL1.GridInfoObject.Id
            PublicTools.SetFormBounds(Me, STR)
            Menu1.Active()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SaveFormSetting()
        Try
            Dim STR As String = Me.Name & GridLayoutManagerCTRL1.GridInfoObject.Id
            ' Only the Normal state is stored, so minimized or maximized bounds never overwrite
            ' the saved ones.
            If WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting("Interface." & STR & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        PublicTools.CustomizeGridApearence(MainGrid)
        ' The default layout is restored before data is loaded. The edit item is enabled only if
        ' the user holds the Document_HeadEdit policy.
        GridLayoutManagerCTRL1.RestoreDefaultLayout()
        GridLayoutManagerCTRL1.RefreshData()

        ContMenu.Grid = MainGrid
        ContMenu.MenuItem = عملیاتاسنادToolStripMenuItem
        قابلتغییرToolStripMenuItem.Enabled = PublicTools.CheckPolicy(UserManagerCls.PolicyEnum.Document_HeadEdit, True)
    End Sub

    Private Sub بایگانیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles بایگانیToolStripMenuItem.Click
        Dim Arc As String = PublicTools.GetDocRowsArchiveName(AppVar.TodayDate)
        ' A Nothing archive name leaves the selected rows unchanged.
        If Arc Is Nothing Then Exit Sub
        PublicTools.SetGridValue(MainGridView, MainGridView.GetSelectedRows, "ArchiveName", Arc)
    End Sub

    Private Sub قفلکردناسنادToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles قفلکردناسنادToolStripMenuItem.Click
        ' Writes to the grid only; the lock reaches the database only through Save.
        PublicTools.SetGridValue(MainGridView, MainGridView.GetSelectedRows, "Lock", True)
    End Sub


    ''' <summary>
    ''' Gives the context menu the SysCode of the focused row as the document to act on.
    ''' </summary>
    Private Sub ContMenu_GetDocumentCode(ByRef Code As Integer) Handles ContMenu.GetDocumentCode
        Code = MainGridView.GetFocusedRowCellValue("SysCode")
    End Sub

    Private Sub چاپاسنادToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles چاپاسنادToolStripMenuItem.Click
        Try
            ' GetUpperBound(0) > 3 means five or more selected rows. For example, 5 rows give 4
            ' and ask for confirmation, while 4 rows give 3 and print directly.
            If MainGridView.GetSelectedRows.GetUpperBound(0) > 3 Then
                If Not MyMsgBox(My.Resources.AllDocPrintWarning, MsgBoxStyle.OkCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, "", Nothing, "") = MsgBoxResult.Ok Then Exit Sub
            End If
            For i = 0 To MainGridView.GetSelectedRows.GetUpperBound(0)
                ' Each selected row's SysCode is truncated with Int and printed as its own
                ' document.
                PrintDocumentSystem.PrintDocument(New DocumentCls(Int(MainGridView.GetRowCellValue(MainGridView.GetSelectedRows(i), "SysCode")), 0), Nothing, False)
            Next

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' Called before the grid reloads. Unlike closing, only modified rows trigger the prompt here,
    ''' and setting Cancel keeps the current data.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        If AU IsNot Nothing Then
            If AU.HasChange(DataRowState.Modified) Then
                Select Case (MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.Question + MsgBoxStyle.DefaultButton3 + MsgBoxStyle.YesNoCancel, "", Text, ""))
                    Case MsgBoxResult.Yes
                        If Not Save() Then Cancel = True
                    Case MsgBoxResult.No
                    Case Else
                        Cancel = True
                End Select

            End If
        End If
    End Sub

    Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged
        ' Format conditions are added again after every layout change.
        GridSettings()
    End Sub

    Private Sub بازکردناسنادToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles بازکردناسنادToolStripMenuItem.Click
        PublicTools.SetGridValue(MainGridView, MainGridView.GetSelectedRows, "Lock", False)
    End Sub

    Private Sub قابلتغییرToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles قابلتغییرToolStripMenuItem.Click
        Try
            ' The following lines rely on this call leaving AU set, bound to the table and key
            ' column named here.
            AutoUpdateTable.InitializeAutoUpdate(AU, MainGridView, "STPDocumentHeader-SomeEdit", "SysCode", "", True, Nothing, Nothing)
            AU.MakeGridEditable(False)
            AU.SetDatatable(MainGrid.DataSource)

            SaveMenu.Visible = True
            قابلتغییرToolStripMenuItem.Visible = False

            بایگانیToolStripMenuItem.Visible = True
            قفلکردناسنادToolStripMenuItem.Visible = True
            بازکردناسنادToolStripMenuItem.Visible = True
            نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = True
            ' The grid menu is disabled while editing, which blocks layout and data switching
            ' until the changes are saved.
            GridLayoutManagerCTRL1.GridMenuEnable = False

        Catch ex As Exception
            ' On failure, any partial AU is undone and cleared so the form stays read-only.
            If AU IsNot Nothing Then AU.RestoreLastLayout(True)
            AU = Nothing
            MyErrorMsgBox(ex, My.Resources.NotPosibleToEditTableErr, False, "")
        End Try
    End Sub

    Private Sub نوشتاطلاعاتجمعیدرستونToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Click
        AutoUpdateTable.FillSelectedColByValue(MainGridView, Nothing)
    End Sub

End Class
