' Shows the accounts under one parent account in a main grid and, in the splitter's second panel,
' a detail list for the focused main-grid account. CustomShow is the entry point: it either brings
' forward an open form for the same parent code or builds, configures and shows a new one. Focus
' changes in the main grid reload the detail grid, and the detail grid's DataSourceChange handler
' supplies the query parameters or cancels the load while the panel is collapsed. An edit mode
' backed by AutoUpdateTable (AU) makes the main grid editable. While AU exists, closing the form
' or reloading the main data first asks whether to save modified rows. Option Compare Text makes
' string comparisons here case-insensitive.
Option Compare Text
Imports System.Collections.ObjectModel
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel.MySqlServer

Public Class UpAccountListForm
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
    ''' <summary>
    ''' Returned by SelectedAccount and SelectedDetailCode when there is no focused row or the
    ''' column lookup throws. Because it is negative, it fails the SelectedAccount &gt; 0 test, so
    ''' no detail reload happens.
    ''' </summary>
    Private Const EmptyCode As Integer = -100
    Private WithEvents FlexiContext As New FlexibleDetailContextMenu
    Private ListHesabActive As Boolean
    ''' <summary>
    ''' CustomShow calls this after the main grid info is assigned and before the data source is
    ''' restored. It binds the flexible context menu to the detail grid and then restores both
    ''' layouts.
    ''' </summary>
    Private Sub FormSetting()
        FlexiContext.Grid = HesabGrid
        FlexiContext.MenuItem = عملیاتردیفهاToolStripMenuItem
        MainGridLayoutManager.RestoreDefaultLayout()
        AccountListFrameSetting()
    End Sub
    Private Sub AccountListFrameSetting()
        Try
            Dim ManageAccountGI As New GridInfosManager("UpAccountDetailListForPersonList", Nothing)
            HesabGridLayoutManager.GridInfoObject = ManageAccountGI.DefaultGridInfo()
            HesabGridLayoutManager.RestoreDefaultLayout()
        Catch EXPNAP As UserLoginManager.EXPNotAllowedPolicy
            ShowListHesabM.Enabled = False
            GridSpliter.Panel2Collapsed = True
            عملیاتردیفهاToolStripMenuItem.Visible = Not GridSpliter.Panel2Collapsed
            MyErrorMsgBox(EXPNAP, "", False, EmailErrMsg(EXPNAP, Reflection.MethodInfo.GetCurrentMethod, ""))
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try

    End Sub

    Private Sub نمایشلیستحسابToolStripMenuItem_CheckStateChanged(sender As Object, e As EventArgs) Handles ShowListHesabM.Click
        ' The panel follows the menu's Checked state. The detail list is loaded only when the
        ' panel opens, because its DataSourceChange handler cancels any load while the panel is
        ' collapsed.
        GridSpliter.Panel2Collapsed = Not ShowListHesabM.Checked
        عملیاتردیفهاToolStripMenuItem.Visible = Not GridSpliter.Panel2Collapsed
        If Not GridSpliter.Panel2Collapsed Then
            LoadHesabList()
        End If

    End Sub

    Private Sub ReturnM_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub کپیدرحافظهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles کپیدرحافظهToolStripMenuItem.Click
        Me.MainGridView.CopyToClipboard()
    End Sub

    Private Sub معکوسکردنانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles معکوسکردنانتخابهاToolStripMenuItem.Click
        ' Walks every visible row handle from 0 to RowCount - 1, so rows that were selected become
        ' unselected and the rest become selected.
        For i As Integer = 0 To MainGridView.RowCount - 1
            MainGridView.InvertRowSelection(i)
        Next
    End Sub

    Private Sub حذفموقتانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles حذفموقتانتخابهاToolStripMenuItem.Click
        MainGridView.DeleteSelectedRows()
    End Sub

#Region "HesabGridView "
    ''' <summary>
    ''' Reads ArchiveName from the focused detail row. Any failure, such as no focused row, yields
    ''' an empty string instead of an exception.
    ''' </summary>
    Private Function SelectedArchiveName() As String
        Try
            Return HesabGridView.GetRow(HesabGridView.FocusedRowHandle).Item("ArchiveName")
        Catch ex As Exception
            Return ""
        End Try
    End Function
    Private ReadOnly Property SelectedDetailCode() As Integer
        Get
            Try
                Return HesabGridView.GetRow(HesabGridView.FocusedRowHandle).Item("DetailCode")
            Catch ex As Exception
                Return EmptyCode
            End Try
        End Get
    End Property
    ''' <summary>
    ''' FlexiContext asks for the current selection through ByRef events, so the menu always reads
    ''' the focused detail row at the moment it needs it.
    ''' </summary>
    Private Sub FlexiContext_GetArchiveName(ByRef AN As String) Handles FlexiContext.GetArchiveName
        AN = SelectedArchiveName
    End Sub

    Private Sub FlexiContext_GetDetailCode(ByRef Code As Integer) Handles FlexiContext.GetDetailCode
        Code = SelectedDetailCode
    End Sub

    ''' <summary>
    ''' The archive name is stored before reloading because HesabGridLayoutManager_DataSourceChange
    ''' reads DetailArchiveName to build its query.
    ''' </summary>
    Private Sub FlexiContext_ShowArchive(AN As String) Handles FlexiContext.ShowArchive
        DetailArchiveName = AN
        LoadHesabList()
    End Sub
#End Region

#Region "Main GridView"
    ''' <summary>
    ''' RefreshData raises HesabGridLayoutManager_DataSourceChange, which builds the parameters or
    ''' cancels. The last row is then focused.
    ''' </summary>
    Private Sub LoadHesabList()
        HesabGridLayoutManager.RefreshData()
        GridLayoutManagerCtrl.FocusLastRow(HesabGridView)
    End Sub
    ''' <summary>
    ''' Account code the detail list was last loaded for. It is set only after a detail load is
    ''' actually prepared, so it stays stale while loads are cancelled.
    ''' </summary>
    Private CurrentListAccountCode As Integer
    Private Sub MainGridView_Click(sender As Object, e As EventArgs) Handles MainGridView.Click
        ' A click re-runs the focus logic only when the focused account differs from the one the
        ' detail list holds. This covers the case where focus did not change but an earlier load
        ' was skipped.
        If CurrentListAccountCode = SelectedAccount Then Exit Sub
        MainGridView_FocusedRowChanged(Nothing, Nothing)


    End Sub
    Private Sub MainGridView_DataSourceChanged(sender As Object, e As EventArgs) Handles MainGridView.DataSourceChanged
        ' While in edit mode, the AutoUpdateTable is pointed at the grid's new table so that saves
        ' apply to the rows now shown.
        If AU IsNot Nothing Then AU.SetDatatable(MainGrid.DataSource)

    End Sub

    Private Sub MainGridView_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles MainGridView.FocusedRowChanged
        ' Choosing a different account clears any archive chosen through the context menu, so the
        ' new account's detail list starts from the default archive. EmptyCode (-100) skips the
        ' reload and leaves the old list in place.
        If SelectedAccount > 0 Then
            DetailArchiveName = ""
            LoadHesabList()
        End If
    End Sub
    Public ReadOnly Property SelectedAccount As Integer
        Get
            Try
                Return MainGridView.GetRow(MainGridView.FocusedRowHandle).Item("AccountSysCode")
            Catch ex As Exception
                Return EmptyCode
            End Try
        End Get
    End Property
    Private Sub HesabGridLayoutManager_AfterReportCreated(Report As CustomReport) Handles HesabGridLayoutManager.AfterReportCreated
        ' The report header reuses the label text that HesabGridLayoutManager_DataSourceChange
        ' fills with the account description.
        Report.SetReportText("headertext", SelectedPersonLBL.Text)
        Report.Title = Me.Text
    End Sub
#End Region
    Private Sub MainGridLayoutManager_LayoutChanged() Handles MainGridLayoutManager.LayoutChanged
        MainGridSettings()
    End Sub
    Private Sub HesabGridLayoutManager_LayoutChanged() Handles HesabGridLayoutManager.LayoutChanged
        HesabGridSettings()
    End Sub
    ''' <summary>
    ''' Whole rows are tinted when Remain &gt; 0. Choosing Transparent as the setting turns the tint
    ''' off.
    ''' </summary>
    Private Sub MainGridSettings()
        If Not ProgramSetting.Appearance.DocRowAmmountInColor = Color.Transparent Then
            Dim Fc = New DevExpress.XtraGrid.StyleFormatCondition
            Fc.Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
            Fc.Value1 = 0
            Fc.Appearance.BackColor = ProgramSetting.Appearance.DocRowAmmountInColor
            Fc.Appearance.Options.UseBackColor = True
            Fc.Column = MainGridView.Columns("Remain")
            Fc.ApplyToRow = True
            MainGridView.FormatConditions.Add(Fc)
        End If

    End Sub
    Private Sub HesabGridSettings()

        If Not ProgramSetting.Appearance.DocRowAmmountInColor = Color.Transparent Then
            Dim Fc = New DevExpress.XtraGrid.StyleFormatCondition
            Fc.Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
            Fc.Value1 = 0
            Fc.Appearance.BackColor = ProgramSetting.Appearance.DocRowAmmountInColor
            Fc.Appearance.Options.UseBackColor = True
            Fc.Column = HesabGridView.Columns("AmmountIn")
            Fc.ApplyToRow = True
            HesabGridView.FormatConditions.Add(Fc)
        End If
    End Sub

    ''' <summary>
    ''' CloseEditor and UpdateCurrentRow push any pending cell edit into the data row before
    ''' AU.Save. The function returns True only when the table reports no row errors. Row errors are
    ''' shown together in one box, and on an exception the function falls through to the default
    ''' False.
    ''' </summary>
    Private Function Save() As Boolean
        Try
            MainGridView.CloseEditor()
            MainGridView.UpdateCurrentRow()
            AU.Save()
            If MainGrid.DataSource.HasErrors Then
                Dim MC As New Collection
                For Each MR In MainGrid.DataSource.GetErrors
                    MC.Add(MR.RowError)
                Next
                MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, MC, Nothing)
            Else
                Return True
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Function
    ''' <summary>
    ''' The prompt appears only in edit mode with modified rows, and Cancel is the default button.
    ''' No closes and discards, Yes closes only if Save succeeds, and Cancel or dismissing the box
    ''' keeps the form open.
    ''' </summary>
    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Not AU Is Nothing Then
            If AU.HasChange(DataRowState.Modified) Then
                Select Case MyMsgBox(My.Resources.SaveChangesMSG, CType(MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, MsgBoxStyle), "", Me.Text, "")
                    Case MsgBoxResult.No

                    Case MsgBoxResult.Yes
                        If Not Save() Then e.Cancel = True
                    Case Else
                        e.Cancel = True
                End Select
            End If
        End If
        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()
    End Sub
    ''' <summary>
    ''' Settings are keyed by form name plus the main grid info id. Errors are swallowed so that
    ''' missing or bad stored values never stop the form from showing.
    ''' </summary>
    Private Sub LoadFormSetting()
        Try
            Dim ID As String = Me.Name & MainGridLayoutManager.GridInfoObject.Id
            SetFormBounds(Me, ID)
            Dim ST As String = SqlGetSetting("Interface." & ID & ".Spliter", "", , ID & "Spliter")

            If Not ST = "" Then GridSpliter.SplitterDistance = ST

            ' The default "true" means the detail list is marked as shown when no setting has been
            ' stored yet.
            ShowListHesabM.Checked = SqlGetSetting("Interface." & ID & ".ShowListHesab", "true", , ID & "ShowListHesab")
            Menu1.Active()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SaveFormSetting()
        Try
            Dim ID As String = Me.Name & MainGridLayoutManager.GridInfoObject.Id
            ' Bounds are saved only in the Normal state, so a maximized or minimized window does
            ' not overwrite the stored size.
            If Me.WindowState = FormWindowState.Normal Then SqlSaveSetting("Interface." & ID & "Bound", ConvertBoundToSrting(Me.Bounds))

            SqlSaveSetting("Interface." & ID & ".Spliter", GridSpliter.SplitterDistance)
            SqlSaveSetting("Interface." & ID & ".ShowListHesab", ShowListHesabM.Checked)
        Catch ex As Exception

        End Try
    End Sub
#Region "AccountList"

    ''' <summary>
    ''' Parent account of this form. CustomShow uses it to find an already open form, and the main
    ''' grid's DataSourceChange handler passes it as the UpAccount query parameter.
    ''' </summary>
    Private UpAccountCode As Integer
    Public Shared Sub CustomShow(UpAccount As Integer)
        ' Zero or negative parent codes open nothing.
        If UpAccount <= 0 Then Exit Sub
        Dim NewForm As New UpAccountListForm
        Try
            Try
                ' The cast or the member access throws when there is no active child or it is
                ' another form type. That exception, or an explicit throw for a differing code,
                ' leads to the search of open forms.
                Dim tmp As UpAccountListForm = MainMIDIForm.ActiveMdiChild
                If Not tmp.UpAccountCode = UpAccount Then Throw New Exception
            Catch ex As Exception
                Dim ListF As Collection = PelvaVel.GDI.FindForm(My.Application.OpenForms, NewForm, True)
                For Each F As UpAccountListForm In ListF
                    ' A matching open form is restored and focused, and the unused NewForm is
                    ' closed before leaving.
                    If F.UpAccountCode = UpAccount Then
                        F.WindowState = FormWindowState.Normal
                        F.Show()
                        F.Focus()
                        NewForm.Close()
                        Exit Sub
                    End If
                Next

            End Try
            ' The code must be set before RestoreDataSource, because the DataSourceChange handler
            ' passes it to the query. The grid info must be assigned before FormSetting restores
            ' its layout. LoadFormSetting runs after Show so the saved bounds and splitter apply
            ' to the visible window.
            NewForm.UpAccountCode = UpAccount
            NewForm.Text = String.Format(My.Resources.UpAccountListFormCaption, New AccountUpCls(UpAccount).Title)
            NewForm.MainGridLayoutManager.GridInfoObject = (New GridInfosManager("UpAccountList", Nothing)).DefaultGridInfo()
            NewForm.FormSetting()
            NewForm.MdiParent = MainMIDIForm
            CustomizeGridApearence(NewForm.MainGrid)
            CustomizeGridApearence(NewForm.HesabGrid)
            NewForm.MainGridLayoutManager.RestoreDataSource()
            NewForm.Show()
            NewForm.LoadFormSetting()
            GridLayoutManagerCTRL.FocusFirstCol(NewForm.MainGridView)
            GridLayoutManagerCTRL.FocusFirstCol(NewForm.HesabGridView)
            If NewForm.WindowState = FormWindowState.Minimized Then NewForm.WindowState = FormWindowState.Normal
            NewForm.Focus()
        Catch ex1 As Exception
            MyErrorMsgBox(ex1, "", False, EmailErrMsg(ex1, Reflection.MethodInfo.GetCurrentMethod, ""))
            ' On any failure, the half-built form is disposed and nothing is left open.
            If NewForm IsNot Nothing Then NewForm.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' A main-grid reload is guarded by the same save prompt as closing. Cancel keeps the current
    ''' data.
    ''' </summary>
    Private Sub MainGridLayoutManager_DataSourceChange(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean) Handles MainGridLayoutManager.DataSourceChange
        If AU IsNot Nothing Then
            If AU.HasChange(DataRowState.Modified) Then
                Select Case MyMsgBox(My.Resources.SaveChangesMSG, CType(MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, MsgBoxStyle), "", Me.Text, "")
                    Case MsgBoxResult.No

                    Case MsgBoxResult.Yes
                        If Not Save() Then Cancel = True
                    Case Else
                        Cancel = True
                End Select
            End If
        End If
        Cmd.Parameters("UserSecLevel", AppVar.CurrentUser.SecureLevel, "UpAccount", UpAccountCode)
    End Sub

    Dim DetailArchiveName As String = ""
    Private Sub HesabGridLayoutManager_DataSourceChange(ByVal Cmd As CustomCommand, ByRef Cancel As Boolean) Handles HesabGridLayoutManager.DataSourceChange
        Try
            ' No detail query runs while the panel is hidden, and CurrentListAccountCode stays
            ' unchanged.
            If GridSpliter.Panel2Collapsed Then
                Cancel = True
                Exit Sub
            End If
            Dim Account = New AccountCls(SelectedAccount, 0, False)
            SelectedPersonLBL.Text = Account.ToString()
            CurrentListAccountCode = Account.AccountCode
            Cmd.Parameters("accountCode", Account.AccountCode, "archiveName", DetailArchiveName,
                           "fromDate", "00/00/00")
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodInfo.GetCurrentMethod, ""))
            Cancel = True
        End Try
    End Sub

    Private Sub UpAccountDocMenus1_DocChanged()

        LoadHesabList()
    End Sub
    ''' <summary>
    ''' Both account menus pull the focused main-grid account through this ByRef handler.
    ''' </summary>
    Private Sub GetAccountCode(ByRef Code As Integer) Handles UpAccountAccountMenus1.GetAccountCode, UpAccountListContextMenu.GetAccountCode
        Code = SelectedAccount
    End Sub
#End Region

#Region "AUT"
    ''' <summary>
    ''' After a successful save, the form leaves edit mode: AU restores the previous layout and is
    ''' dropped, the menus swap back and the grid menu is re-enabled. A failed save stays in edit
    ''' mode.
    ''' </summary>
    Private Sub SaveMenu_Click(sender As Object, e As EventArgs) Handles SaveMenu.Click
        If Save() Then
            AU.RestoreLastLayout(True)
            AU = Nothing
            SaveMenu.Visible = False
            قابلتغییرToolStripMenuItem.Visible = True
            نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = False
            MainGridLayoutManager.GridMenuEnable = True
        End If
    End Sub

    Private WithEvents AU As AutoUpdateTable
    ''' <summary>
    ''' The policy check comes first, so a user lacking the policy never reaches edit mode. Any
    ''' exception during setup restores the layout from a partly built AU and clears it, which
    ''' leaves the form read-only.
    ''' </summary>
    Private Sub قابلتغییرToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles قابلتغییرToolStripMenuItem.Click
        Try
            CheckPolicy(UserManagerCls.PolicyEnum.Account_Motefarreghe_Add_Edit, False)
            AutoUpdateTable.InitializeAutoUpdate(AU, MainGridView, "[STPEditUpAccountAccountByGrid]", "AccountSysCode", "", True, Nothing, Nothing)
            AU.MakeGridEditable(False)
            AU.SetDatatable(MainGrid.DataSource)
            SaveMenu.Visible = True
            قابلتغییرToolStripMenuItem.Visible = False
            نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = True
            MainGridLayoutManager.GridMenuEnable = False
        Catch ex As Exception
            If AU IsNot Nothing Then AU.RestoreLastLayout(True)
            AU = Nothing
            MyErrorMsgBox(ex, My.Resources.NotPosibleToEditTableErr, False, "")
        End Try
    End Sub

    Private Sub نوشتاطلاعاتجمعیدرستونToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Click
        AutoUpdateTable.FillSelectedColByValue(MainGridView, Nothing)
    End Sub

#End Region
End Class
