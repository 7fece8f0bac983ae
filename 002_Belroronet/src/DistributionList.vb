' Shows a list of distributions in a grid inside the main MDI window and lets the user edit and
' save its rows. CustomShow is the only entry point. It reuses an open window that already shows
' the same grid definition, or else configures a new form and shows it. An AutoUpdateTable in AU
' tracks the bound DataTable while it is set. Save writes its changes, and the close and
' data-source-change handlers ask about unsaved changes before the data is lost. Window bounds are
' saved and restored under a key made from the form name and the grid definition Id.
Imports System.Reflection
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraTreeList
Imports PelvaVel
Imports PelvaVel.MySqlServer

Public Class DistributionList
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
    ''' <summary>
    ''' Whenever this is Nothing, the close and data-reload handlers skip their unsaved-change
    ''' prompts and the data-source handler does not forward the table.
    ''' </summary>
    Private WithEvents AU As AutoUpdateTable
#Region "DropDowns"
#End Region
#Region "Grid handler"
    Private WithEvents ContMenu As New FlexibleDetailContextMenu
#End Region
    Private Sub GridSettings()
        Try
        Catch ex As Exception

        End Try

    End Sub
    Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged
        GridSettings()
    End Sub

    ''' <summary>
    ''' With no argument, the default grid definition registered under the name DistributionList is
    ''' used.
    ''' </summary>
    Public Shared Sub CustomShow(Optional GIM As GridInfosManager.GridInfosCLS = Nothing)
        Dim tmpForm As New DistributionList
        Try
            If GIM Is Nothing Then
                GIM = New GridInfosManager(NameOf(DistributionList), Nothing).DefaultGridInfo
            End If
            ' Reaching the Catch is the normal path whenever the active child is not a
            ' DistributionList with this Id: a failed cast, a Nothing child, or the explicit Throw
            ' on an Id mismatch.
            Try
                Dim tmp As DistributionList = AppVar.MainMIDIForm.ActiveMdiChild
                If tmp.GridLayoutManagerCTRL1.GridInfoObject.Id <> GIM.Id Then
                    Throw New Exception
                Else
                    ' The temporary form was never shown, so closing it here only discards it
                    ' before the existing window is kept.
                    tmpForm.Close()
                    Exit Sub
                End If
            Catch ex As Exception
                ' Searches every open DistributionList, not only the active child, and brings back
                ' the first one with the same grid definition Id, restoring it from a minimized or
                ' maximized state.
                Dim FC = PelvaVel.GDI.FindForm(My.Application.OpenForms, tmpForm, True)
                For Each Frm As DistributionList In FC
                    If Frm.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id Then
                        Frm.WindowState = FormWindowState.Normal
                        Frm.Show()
                        Frm.Focus()
                        tmpForm.Close()
                        Exit Sub
                    End If
                Next
            End Try

            ' The grid definition is assigned before Show, because Show raises Load, which
            ' restores the layout and refreshes the data.
            tmpForm.GridLayoutManagerCTRL1.GridInfoObject = GIM
            tmpForm.MdiParent = AppVar.MainMIDIForm
            tmpForm.Show()
            ' Runs after Show, so the saved bounds override the size the MDI parent first gave the
            ' form.
            tmpForm.LoadFormSetting()
            GridLayoutManagerCTRL.FocusFirstCol(tmpForm.MainGridView)
            GridLayoutManagerCTRL.FocusLastRow(tmpForm.MainGridView)
        Catch ex As Exception
            tmpForm.Dispose()
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub GridView_DataSourceChanged(sender As Object, e As EventArgs) Handles MainGridView.DataSourceChanged
        ' Keeps the change tracker pointed at the table the grid now shows, so Save and HasChange
        ' work on the current data.
        If AU IsNot Nothing Then AU.SetDatatable(MainGrid.DataSource)
    End Sub

    Private Sub معکوسکردنانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles معکوسکردنانتخابهاToolStripMenuItem.Click
        ' Row handles 0 to RowCount - 1 cover the rows the view currently shows, so rows hidden by
        ' a filter are not inverted.
        For I = 0 To MainGridView.RowCount - 1
            MainGridView.InvertRowSelection(I)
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
    ''' Returns False unless the save completes with no row errors, because a Function's return
    ''' value defaults to False; an exception also leaves it False.
    ''' </summary>
    Private Function Save() As Boolean
        Try
            ' Commits the cell being edited and the focused row into the DataTable first,
            ' otherwise the last edit would not be seen by AU.Save.
            MainGridView.CloseEditor()
            MainGridView.UpdateCurrentRow()
            AU.Save()
            Dim DT As DataTable = MainGrid.DataSource
            ' Errors that the save leaves on rows are gathered from RowError and shown in a single
            ' message.
            If DT.HasErrors Then
                Dim ErrColl As New Collection
                Dim RowErr As DataRow() = CType(MainGrid.DataSource, DataTable).GetErrors
                For Each R As DataRow In RowErr
                    ErrColl.Add(R.RowError)
                Next
                MyMsg.MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, ErrColl, Nothing)
            Else
                '' save confirmed
                Save = True
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Function
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles SaveMenu.Click
        If Save() Then
            ' After a successful save, the previous layout is restored and tracking ends, so later
            ' closes and reloads no longer prompt.
            AU.RestoreLastLayout(True)
            AU = Nothing
            SaveMenu.Visible = False
            قابلتغییرToolStripMenuItem.Visible = True
            نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = False
            GridLayoutManagerCTRL1.GridMenuEnable = True
        End If
    End Sub

    Private Sub FactorListForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If AU IsNot Nothing Then
            If AU.HasChange(DataRowState.Added Or DataRowState.Deleted Or DataRowState.Modified) Then
                ' DefaultButton3 makes Cancel the default answer. Yes closes only if Save
                ' succeeds, No closes and discards the changes, and any other answer keeps the
                ' form open.
                Select Case MyMsg.MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton3, "", Text, "")
                    Case MsgBoxResult.Yes
                        If Not Save() Then
                            e.Cancel = True
                        End If
                    Case MsgBoxResult.No
                    Case Else
                        e.Cancel = True
                End Select
            End If
        End If

        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()
    End Sub
    Private Sub LoadFormSetting()
        Try
            ' For example, with grid definition Id 5 the key is "DistributionList5", so each grid
            ' definition keeps its own window bounds.
            Dim MainSetting = Me.Name & GridLayoutManagerCTRL1.GridInfoObject.Id
            PublicTools.SetFormBounds(Me, MainSetting)
            Menu1.Active()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub SaveFormSetting()
        Try
            Dim MainSetting = Me.Name & GridLayoutManagerCTRL1.GridInfoObject.Id
            ' Bounds are stored only in the Normal state, so a maximized or minimized size never
            ' replaces the saved one.
            If WindowState = FormWindowState.Normal Then SqlSaveSetting("Interface." & MainSetting & "Bound", ConvertBoundToSrting(Bounds), MySetting.SettingType.Normal)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub FactorListForm_Load(sender As Object, e As EventArgs) Handles Me.Load

        PublicTools.CustomizeGridApearence(MainGrid)
        GridLayoutManagerCTRL1.RestoreDefaultLayout()
        GridLayoutManagerCTRL1.RefreshData()
        'Setup Grid
        ContMenu.Grid = MainGrid
        ContMenu.MenuItem = عملیاتاسنادToolStripMenuItem
        قابلتغییرToolStripMenuItem.Enabled = PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.InvoiceRowEdit, True)
    End Sub

    ''' <summary>
    ''' Gives 0 when no row is focused or the ID cell cannot be converted to an Integer.
    ''' </summary>
    Private Function SelectedCode() As Integer
        Try
            Return (CInt(MainGridView.GetFocusedRowCellValue("ID")))
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Sub ContMenu_GetDistributionCode(ByRef Code As Integer) Handles ContMenu.GetDistributionCode
        ' Hands the context menu the DistributionSerial of the focused row through the ByRef
        ' argument; a null cell makes CInt throw here.
        Code = (CInt(MainGridView.GetFocusedRowCellValue("DistributionSerial")))
    End Sub

    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        If AU IsNot Nothing Then
            ' Only modified rows cause a prompt before the data source changes. Setting Cancel
            ' keeps the current data when the user cancels or the save fails.
            If AU.HasChange(DataRowState.Modified) Then
                Select Case MyMsg.MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton3, "", Text, "")
                    Case MsgBoxResult.Yes
                        If Not Save() Then
                            Cancel = True
                        End If
                    Case MsgBoxResult.No
                    Case Else
                        Cancel = True
                End Select
            End If
        End If
    End Sub

    Private Sub نوشتاطلاعاتجمعیدرستونToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Click
        ' Delegates to the shared helper with Nothing as the value argument, acting on the
        ' selected cells of MainGridView.
        AutoUpdateTable.FillSelectedColByValue(MainGridView, Nothing)
    End Sub

End Class
