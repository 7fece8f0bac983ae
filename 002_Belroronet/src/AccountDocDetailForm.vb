' Shows the document rows of one account in an MDI child grid, where the user can narrow them to
' an archive or a date range, archive selected rows, and switch into an edit mode that saves
' changes back. CustomShow builds the form and sets its account, archive and dates, and changing
' any of these rewrites the caption. When the grid reloads, the DataSourceChange handler supplies
' the account, archive and start date as query parameters. The end date is applied afterwards as a
' client-side filter on the DocDate column. The AU field exists only while edit mode is on, and
' its presence decides whether reloading or closing first asks to save.
Option Compare Text
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports ProgramSetting
Imports FormTools
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyObjects

Public Class AccountDocDetailForm
    Public ChildFormProperties As FormTools.ChildFormProperties = New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
    ''' <summary>
    ''' Nothing while the grid is read-only; the edit-mode handler creates it and it is cleared
    ''' after a successful save or a failed start, so every use checks it first.
    ''' </summary>
    Private WithEvents AU As AutoUpdateTable
    ''' <summary>
    ''' Its events are answered with the focused row's archive name and DetailCode, and its
    ''' ShowArchive event switches the form to that archive.
    ''' </summary>
    Private WithEvents FlexiContext As New FlexibleDetailContextMenu
    Private Account As AccountCls = Nothing
    ''' <summary>
    ''' Zero means no account. The setter clears Account on zero and otherwise builds a new
    ''' AccountCls, and the getter returns zero while Account is Nothing.
    ''' </summary>
    Private Property ActiveAccountCode As Integer
        Get
            If Account Is Nothing Then Return Nothing
            Return Account.AccountCode
        End Get
        Set(value As Integer)
            If value = Nothing Then
                Account = Nothing
            Else
                Account = New AccountCls(value, 0, False)
            End If
        End Set
    End Property
    Private _ArchiveName As String = ""
    ''' <summary>
    ''' Each setter in this group rebuilds the caption, and MakeCaption reads Account, so the
    ''' account must be set before any of these properties.
    ''' </summary>
    Private Property ArchiveName As String
        Get
            Return _ArchiveName
        End Get
        Set(value As String)
            _ArchiveName = value
            MakeCaption()
        End Set
    End Property
    Private _FromDate As String = ""
    Private Property FromDate As String
        Get
            Return _FromDate
        End Get
        Set(value As String)
            _FromDate = value
            MakeCaption()
        End Set
    End Property
    Private _Todate As String = ""
    ''' <summary>
    ''' Unlike FromDate, this never reaches the query. An empty value removes the DocDate filter,
    ''' and any other value keeps rows whose DocDate compares at or below it as text. Errors here
    ''' are ignored.
    ''' </summary>
    Private Property ToDate As String
        Get
            Return _Todate
        End Get
        Set(value As String)
            _Todate = value
            Try
                If _Todate = "" Then
                    MainGridView.Columns("DocDate").FilterInfo = Nothing
                Else
                    MainGridView.Columns("DocDate").FilterInfo = New ColumnFilterInfo("DocDate <='" & _Todate & "'", "<=" & _Todate)
                End If
                MakeCaption()
            Catch ex As Exception

            End Try
        End Set
    End Property
    Private Function SelectedArchiveName() As String
        Return MainGridView.GetFocusedRowCellValue("ArchiveName")
    End Function
    Private Function SelectedDetailCode() As Integer
        Return MainGridView.GetFocusedRowCellValue("DetailCode")
    End Function
    Private Sub FilterDateClick(o As Object, e As EventArgs) Handles محدودهتاریخگزارشToolStripMenuItem.Click
        Try
            Dim IniVal1 = FromDate
            Dim IniVal2 = ToDate
            ' The dialog opens with the current range. Nothing changes unless it comes back
            ' filled.
            Dim DateItem = GetInputDate.GetTowDates(IniVal1, IniVal2)
            If DateItem.Filled Then
                FromDate = DateItem.FirstDate
                ' The reload uses the new FromDate. ToDate is set only after it, so the column
                ' filter is placed on the freshly loaded view.
                GridLayoutManagerCTRL1.RefreshData()
                ToDate = DateItem.SeccondDate
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub FlexiContext_GetArchiveName(ByRef AN As String) Handles FlexiContext.GetArchiveName
        AN = SelectedArchiveName()
    End Sub

    Private Sub FlexiContext_GetDetailCode(ByRef Code As Integer) Handles FlexiContext.GetDetailCode
        Code = SelectedDetailCode()
    End Sub

    Private Sub FlexiContext_ShowArchive(AN As String) Handles FlexiContext.ShowArchive
        ArchiveName = AN
        ' Opening an archive clears both date limits, with the same reload-then-filter order as
        ' the date dialog.
        FromDate = ""
        GridLayoutManagerCTRL1.RefreshData()
        ToDate = ""
    End Sub
    Private Sub لیستبدونبایگانیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles لیستبدونبایگانیToolStripMenuItem.Click
        ' Nothing and the empty string reach the query as different archive parameters. The
        ' caption shows no archive for either, because VB compares Nothing equal to "".
        ArchiveName = Nothing
        GridLayoutManagerCTRL1.RefreshData()
    End Sub
    Private Sub لیستاصلیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles لیستاصلیToolStripMenuItem.Click
        ArchiveName = ""
        GridLayoutManagerCTRL1.RefreshData()
    End Sub

    Private Sub بایگانیمواردانتخابیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles بایگانیمواردانتخابیToolStripMenuItem.Click
        ' Does nothing without a selection. A Nothing archive name from the prompt means the user
        ' cancelled.
        If MainGridView.SelectedRowsCount = 0 Then Exit Sub
        Dim NewArchive As String = GetDocRowsArchiveName("")
        If NewArchive Is Nothing Then Exit Sub
        If UpdateDocRowsArchiveName(MainGridView, MainGridView.GetSelectedRows, NewArchive) Then
            MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        End If
    End Sub

    Private Sub GridLayoutManagerCTRL1_DetailDataSourceChange(GridCtrl As GridLayoutManagerCTRL, Cmd As CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DetailDataSourceChange
        ' The detail grid gets its own account parameter, taken from the same active account as
        ' the main list.
        Cmd.Parameters("@accountCode", ActiveAccountCode)
    End Sub

    Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged
        ' Runs on every layout change, so the amount-colouring rule is added again each time the
        ' layout changes.
        GridSettings()
    End Sub

    Private Sub Form_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If AU IsNot Nothing Then
            ' Only modified rows trigger the prompt. Yes keeps the form open if the save fails, No
            ' discards the edits, and Cancel or closing the box keeps the form open.
            If AU.HasChange(Data.DataRowState.Modified) Then
                Select Case MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "", Me.Text, "")
                    Case MsgBoxResult.Yes
                        If Not Save() Then e.Cancel = True
                    Case MsgBoxResult.No
                        'Do Nothing
                    Case Else
                        e.Cancel = True
                End Select
            End If

        End If
        ' Bounds are saved even when the close was cancelled above.
        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()
    End Sub
    Private Sub LoadFormSetting()
        Try
            ' The settings key combines the form name with the grid layout's Id, so each grid
            ' layout keeps its own window bounds. Failures are ignored.
            Dim FormID As String = MyBase.Name & GridLayoutManagerCTRL1.GridInfoObject.Id
            SetFormBounds(Me, FormID)
            Menu1.Active()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SaveFormSetting()
        Try
            Dim FormID As String = MyBase.Name & GridLayoutManagerCTRL1.GridInfoObject.Id
            ' Bounds are stored only in the Normal state, so a maximized or minimized window never
            ' overwrites the saved size.
            If Me.WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting("Interface." & FormID & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds), MySetting.SettingType.UserSetting)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SaveMenu_Click(sender As Object, e As EventArgs) Handles SaveMenu.Click
        If Save() Then
            ' A successful save leaves edit mode: the layout is restored, AU is dropped and the
            ' menus return to their read-only state.
            AU.RestoreLastLayout(True)
            AU = Nothing
            SaveMenu.Visible = False
            قابلتغییرToolStripMenuItem.Visible = True
            شمارهگذاریاتوماتیکToolStripMenuItem.Visible = False
            نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = False
            GridLayoutManagerCTRL1.GridMenuEnable = True
        End If
    End Sub
    Private Function Save() As Boolean
        Try
            ' Closing the editor and committing the focused row push any pending cell edit into
            ' the DataTable before AU saves it.
            MainGridView.CloseEditor()
            MainGridView.UpdateCurrentRow()
            AU.Save()
            ' A failed row is marked with an error rather than throwing, so each RowError is
            ' collected and shown. The function then falls through and returns False, just as it
            ' does after an exception.
            If DirectCast(MainGrid.DataSource, DataTable).HasErrors Then
                Dim c As New Collection
                Dim Rows As Data.DataRow() = DirectCast(MainGrid.DataSource, DataTable).GetErrors
                For Each r As Data.DataRow In Rows
                    c.Add(r.RowError)
                Next
                MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, c, Nothing)
            Else
                Return True
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Function

    Private Sub معکوسکردنانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles معکوسکردنانتخابهاToolStripMenuItem.Click
        ' Flips the selection of every visible row by handle, from 0 to RowCount-1.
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

    Private Sub شمارهگذاریاتوماتیکToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles شمارهگذاریاتوماتیکToolStripMenuItem.Click
        With MainGridView
            Dim InitVal As Integer
            Dim IncreVal As Integer
            If Not InputDataForAutoNumberingFrm.CustomShow(InitVal, IncreVal) Then Exit Sub
            ' Numbers rows in their current display order. For example, a start of 10 with a step
            ' of 5 writes 10, 15 and 20 into UserRowNo of the first three rows.
            For i As Integer = 0 To .RowCount - 1
                .SetRowCellValue(i, "UserRowNo", InitVal + i * IncreVal)
            Next
        End With

    End Sub
    Public Shared Sub CustomShow(ByVal AccountCode As Integer, Optional FromDate As String = "", Optional ToDate As String = "")
        Dim NewChild As New AccountDocDetailForm
        Try
            Try
                ' With Ctrl held the reuse check is skipped and a new window always opens. If the
                ' active child is not this form or shows another account, the exception lands in
                ' the catch, which searches the open forms.
                If My.Computer.Keyboard.CtrlKeyDown = False Then
                    Dim ActiveGlForm = CType(AppVar.MainMIDIForm.ActiveMdiChild, AccountDocDetailForm)
                    If ActiveGlForm.ActiveAccountCode <> AccountCode Then Throw New Exception 'Form Does not Show yet
                End If
            Catch ex As Exception

                Dim Forms = GDI.FindForm(My.Application.OpenForms, NewChild, True)
                For Each CurForm As AccountDocDetailForm In Forms
                    ' An open window for the same account is brought forward, and the unused new
                    ' form is closed.
                    If CurForm.ActiveAccountCode = AccountCode Then
                        CurForm.WindowState = FormWindowState.Normal
                        CurForm.Show()
                        CurForm.Focus()
                        NewChild.Close()
                        Exit Sub
                    End If
                Next
            End Try

            'FindAndLoadIt Succecly
            NewChild.GridLayoutManagerCTRL1.GridInfoObject = (New GridInfosManager("AccountDocDetail", Nothing)).DefaultGridInfo
            ' The context menu needs the grid and the menu item it attaches to before the form is
            ' shown.
            NewChild.FlexiContext.Grid = NewChild.MainGrid
            NewChild.FlexiContext.MenuItem = NewChild.عملیاتاسنادToolStripMenuItem
            NewChild.GridLayoutManagerCTRL1.RestoreDefaultLayout()
            NewChild.MdiParent = AppVar.MainMIDIForm
            CustomizeGridApearence(NewChild.MainGrid)
            ' The account is set before the archive and dates because their setters build the
            ' caption from Account. ToDate is left alone when it is empty, so no filter is
            ' created.
            NewChild.ActiveAccountCode = AccountCode
            NewChild.ArchiveName = ""
            NewChild.FromDate = FromDate
            If ToDate <> "" Then NewChild.ToDate = ToDate

            ' Loading the data raises DataSourceChange, which reads the properties set above as
            ' query parameters.
            NewChild.GridLayoutManagerCTRL1.RestoreDataSource()
            NewChild.Show()
            ' Saved bounds are applied after Show, and the focus then moves to the first column of
            ' the last row.
            NewChild.LoadFormSetting()
            NewChild.Focus()
            GridLayoutManagerCTRL.FocusFirstCol(NewChild.MainGridView)
            GridLayoutManagerCTRL.FocusLastRow(NewChild.MainGridView)
        Catch ex As Exception
            ' A user cancel closes silently. Any failure disposes the half-built form.
            If Not TypeOf ex Is UserCanceledException Then
                MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            End If
            If Not NewChild Is Nothing Then NewChild.Dispose()
        End Try

    End Sub
    Private Sub MakeCaption()
        Dim ArrName As String = ""
        ArrName = My.Resources.DocMenuTextAccountDetail & Account.ToString
        If ArchiveName <> "" Then ArrName &= "    " & My.Resources.ArchiveNameStr & ArchiveName
        ' The placeholders "00/00/00" and "__/__/__" count as no start date, as does an empty
        ' string.
        If FromDate <> "" And FromDate <> "00/00/00" And FromDate <> "__/__/__" Then ArrName &= "    " & My.Resources.DateIntervalStr & FromDate
        Me.Text = ArrName
    End Sub

    Private Sub GridSettings()
        ' A Transparent setting turns the rule off. Otherwise every row whose AmmountIn is above 0
        ' gets the configured back colour across the whole row.
        If ProgramSetting.Appearance.DocRowAmmountInColor <> Color.Transparent Then
            Dim AmmountCondition As New DevExpress.XtraGrid.StyleFormatCondition
            AmmountCondition.Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
            AmmountCondition.Value1 = 0
            AmmountCondition.Appearance.BackColor = ProgramSetting.Appearance.DocRowAmmountInColor
            AmmountCondition.Appearance.Options.UseBackColor = True
            AmmountCondition.Column = MainGridView.Columns("AmmountIn")
            AmmountCondition.ApplyToRow = True
            MainGridView.FormatConditions.Add(AmmountCondition)
        End If
    End Sub
    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        If AU IsNot Nothing Then
            ' Reloading asks to save pending edits in the same way as closing. Setting Cancel
            ' stops the reload.
            If AU.HasChange(Data.DataRowState.Modified) Then
                Select Case MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "", Me.Text, "")
                    Case MsgBoxResult.Yes
                        If Not Save() Then Cancel = True
                    Case MsgBoxResult.No
                        'Do Nothing
                    Case Else
                        Cancel = True
                End Select
            End If

        End If
        ' The parameters are account, archive name and start date, in pairs of name and value.
        Cmd.Parameters("@AccountCode", ActiveAccountCode, "archiveName", ArchiveName, "@FromDate", FromDate)
    End Sub
    Private Sub GridView_DataSourceChanged(sender As Object, e As EventArgs) Handles MainGridView.DataSourceChanged
        ' While editing, AU is rebound to each new DataTable so that later saves target the
        ' reloaded rows.
        If AU IsNot Nothing Then AU.SetDatatable(MainGrid.DataSource)
    End Sub
    Private Sub قابلتغییرToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles قابلتغییرToolStripMenuItem.Click
        Try
            ' Edit mode saves through "STPGridEdit_DocDetail", keyed on DetailCode. The grid's
            ' layout menu is disabled until the edits are saved.
            AutoUpdateTable.InitializeAutoUpdate(AU, MainGridView, "STPGridEdit_DocDetail", "DetailCode", "", True, Nothing, Nothing)
            AU.MakeGridEditable(False)
            AU.SetDatatable(MainGrid.DataSource)
            SaveMenu.Visible = True
            قابلتغییرToolStripMenuItem.Visible = False
            شمارهگذاریاتوماتیکToolStripMenuItem.Visible = True
            نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = True
            GridLayoutManagerCTRL1.GridMenuEnable = False
        Catch ex As Exception
            ' If setup fails, the layout is restored and AU is dropped, so the form stays
            ' read-only.
            If AU IsNot Nothing Then AU.RestoreLastLayout(True)
            AU = Nothing
            MyErrorMsgBox(ex, My.Resources.NotPosibleToEditTableErr, False, "")
        End Try
    End Sub

    Private Sub نوشتاطلاعاتجمعیدرستونToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Click
        ' Writes one value into the selected column of the grid. The menu item is visible only in
        ' edit mode.
        AutoUpdateTable.FillSelectedColByValue(Me.MainGridView, Nothing)

    End Sub

    Private Sub AccountDocDetailForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        قابلتغییرToolStripMenuItem.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.document_SimpleRowEdit, True)
        بایگانیمواردانتخابیToolStripMenuItem.Enabled = CheckPolicy(UsermanagerCls.PolicyEnum.document_SimpleRowEdit, True)
    End Sub
End Class
