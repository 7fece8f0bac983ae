' Shows a grid of pricing rows inside the main MDI window and lets the user switch it into an
' editable mode and save the changes back. CustomShow opens or re-focuses one form per grid-info
' Id. Then the Load handler restores the layout and pulls the data. The AU field holds the edit
' session. While AU is set, the grid is editable, the data-source and close handlers ask about
' unsaved rows, and Save pushes the rows through AU. Clearing AU returns the form to read-only
' mode.
Imports CommonTools
Imports DevExpress.XtraEditors
Imports PelvaVel
Imports PelvaVel.MySqlServer
Public Class PricingList
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
    ''' <summary>
    ''' Set only between the edit menu item's click and a successful save. Nothing means read-only
    ''' mode.
    ''' </summary>
    Private WithEvents AU As AutoUpdateTable

    Private Sub GridSettings()
        Try
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged
        GridSettings()
    End Sub

    ''' <summary>
    ''' Only one form per grid-info Id is kept open: a matching form is re-used and the new instance
    ''' is closed unused. If no GIM is given, the default grid info registered under "PricingList"
    ''' is used.
    ''' </summary>
    Public Shared Sub CustomShow(Optional ByVal GIM As GridInfosManager.GridInfosCLS = Nothing)
        Dim f As New PricingList
        Try
            If GIM Is Nothing Then GIM = New GridInfosManager("PricingList", Nothing).DefaultGridInfo()
            Try
                ' Any failure here jumps to the Catch search: the active child is not a
                ' PricingList, there is no active child, or the Id differs.
                Dim x As PricingList = CType(AppVar.MainMIDIForm.ActiveMdiChild, PricingList)
                If Not x.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id Then Throw New Exception()
                f.Close()
                Exit Sub
            Catch
                Dim MyChildList As Collection = PelvaVel.GDI.FindForm(My.Application.OpenForms, f, True)
                ' Each item from FindForm is treated as a PricingList. The first one whose Id
                ' matches is restored and focused.
                For Each child As PricingList In MyChildList
                    If child.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id Then
                        child.WindowState = FormWindowState.Normal
                        child.Show()
                        child.Focus()
                        f.Close()
                        Exit Sub
                    End If
                Next
            End Try
            ' GridInfoObject is set before Show. LoadFormSetting builds its settings key from this
            ' Id.
            f.GridLayoutManagerCTRL1.GridInfoObject = GIM
            f.MdiParent = AppVar.MainMIDIForm
            f.Show()
            f.LoadFormSetting()
            GridLayoutManagerCTRL.FocusFirstCol(f.MainGridView)
            GridLayoutManagerCTRL.FocusLastRow(f.MainGridView)
        Catch ex As Exception
            f.Dispose()
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub GridView_DataSourceChanged(sender As Object, e As EventArgs) Handles MainGridView.DataSourceChanged
        ' Keeps the edit session bound to the current table when the grid is rebound during edit
        ' mode.
        If AU Is Nothing = False Then AU.SetDatatable(MainGrid.DataSource)
    End Sub


    Private Sub معکوسکردنانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles معکوسکردنانتخابهاToolStripMenuItem.Click
        ' Flips the selection state of every row index from 0 to RowCount - 1.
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
    ''' Returns True only when AU.Save leaves no row errors. When errors exist, their messages are
    ''' listed and the function falls through to its default False. An exception also yields False,
    ''' so callers stay in edit mode or cancel.
    ''' </summary>
    Private Function Save() As Boolean
        Try
            ' The open editor is closed and the current row committed first, so the last typed
            ' value reaches the DataTable before AU.Save.
            MainGridView.CloseEditor()
            MainGridView.UpdateCurrentRow()
            AU.Save()
            With CType(MainGrid.DataSource, DataTable)
                If .HasErrors Then
                    Dim col As New Collection
                    For Each er As DataRow In CType(MainGrid.DataSource, DataTable).GetErrors
                        col.Add(er.RowError)
                    Next
                    MyInfoBox(My.Resources.Resources.ErrorMsgDuringUpdateTable, col, Nothing)
                Else
                    Return True
                End If
            End With
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Function
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles SaveMenu.Click
        If Save() Then
            ' Undoes what the edit menu item set up: the layout is restored, the session dropped
            ' and the menu items swapped back.
            AU.RestoreLastLayout(True)
            AU = Nothing
            SaveMenu.Visible = False
            قابلتغییرToolStripMenuItem.Visible = True
            نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = False
            GridLayoutManagerCTRL1.GridMenuEnable = True
        End If
    End Sub

    Private Sub FactorListForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If AU Is Nothing = False Then
            ' Any added, modified or deleted row triggers the prompt. DefaultButton3 makes Cancel
            ' the default, and Cancel keeps the form open.
            If AU.HasChange(DataRowState.Modified Or DataRowState.Deleted Or DataRowState.Added) Then
                Select Case MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton3, "", Me.Text, "")
                    Case vbNo
                    Case vbYes
                        If Not Save() Then e.Cancel = True
                    Case Else
                        e.Cancel = True
                End Select
            End If
        End If
        ' Runs whether or not the close was cancelled above.
        If ProgramSetting.Program.SaveFormOnExit = True Then SaveFormSetting()
    End Sub

    Private Sub LoadFormSetting()
        Try
            ' For example, a form named PricingList with grid Id 3 gives "PricingList3".
            ' SaveFormSetting writes it as "Interface.PricingList3Bound".
            Dim FullFormName As String = Me.Name & CStr(GridLayoutManagerCTRL1.GridInfoObject.Id)
            SetFormBounds(Me, FullFormName)
            Menu1.Active()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SaveFormSetting()
        Try
            Dim FullFormName As String = Me.Name & CStr(GridLayoutManagerCTRL1.GridInfoObject.Id)
            ' Bounds are stored only in the Normal state, so a maximized or minimized size never
            ' overwrites them.
            If Me.WindowState = FormWindowState.Normal Then SqlSaveSetting("Interface." & FullFormName & "Bound", ConvertBoundToSrting(Me.Bounds), SettingType.System)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FactorListForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CustomizeGridApearence(MainGrid)
        GridLayoutManagerCTRL1.RestoreDefaultLayout()
        GridLayoutManagerCTRL1.RefreshData()
        ContMenu.Grid = MainGrid
        ContMenu.MenuItem = عملیاتاسنادToolStripMenuItem
        قابلتغییرToolStripMenuItem.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.InvoiceRowEdit, True)
    End Sub

    Private Function SelectedCode() As Integer
        Try
            ' Yields 0 when no row is focused or the ID cell cannot be converted.
            Return CType(MainGridView.GetFocusedRowCellValue("ID"), Integer)
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        If Not AU Is Nothing Then
            ' Unlike FormClosing, only modified rows prompt here. Setting Cancel keeps the current
            ' data source.
            If AU.HasChange(DataRowState.Modified) Then
                Select Case MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton3, "", Me.Text, "")
                    Case vbNo
                    Case vbYes
                        If Not Save() Then Cancel = True

                    Case Else
                        Cancel = True
                End Select
            End If
        End If
    End Sub

    Private WithEvents ContMenu As New FlexibleDetailContextMenu

    Private Sub ContMenu_GetPricingCode(ByRef Code As Integer) Handles ContMenu.GetPricingCode
        ' Converts without a fallback, unlike SelectedCode.
        Code = CType(MainGridView.GetFocusedRowCellValue("ID"), Integer)
    End Sub

    Private Sub قابلتغییرToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles قابلتغییرToolStripMenuItem.Click
        Try
            ' Creates the edit session on the main view, then binds it to the grid's current
            ' table.
            AutoUpdateTable.InitializeAutoUpdate(AU, MainGridView, "STPInvoiceHeader-SomeEdit", "InvoiceSerialNo", "", True, Nothing, Nothing)
            AU.MakeGridEditable(False)
            AU.SetDatatable(MainGrid.DataSource)
            SaveMenu.Visible = True
            قابلتغییرToolStripMenuItem.Visible = False
            نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = True
            ' The grid menu is disabled for the whole edit session and re-enabled by a successful
            ' save.
            GridLayoutManagerCTRL1.GridMenuEnable = False
        Catch ex As Exception
            ' On failure any partly set-up session is rolled back, so the form stays read-only.
            If Not AU Is Nothing Then AU.RestoreLastLayout(True)
            AU = Nothing
            MyErrorMsgBox(ex, My.Resources.NotPosibleToEditTableErr, False, "")
        End Try
    End Sub

    Private Sub نوشتاطلاعاتجمعیدرستونToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Click
        ' This item is visible only during edit mode, which is when AU exists.
        AutoUpdateTable.FillSelectedColByValue(MainGridView, Nothing)
    End Sub


End Class
