' Shows a grid of document rows as an MDI child, loaded through GridLayoutManagerCTRL1 and limited
' by a date range. FromDate goes to the server as the @FromDate query parameter whenever the data
' source reloads. ToDate only sets a client-side column filter. CustomShow is the entry point: it
' reuses an open instance with the same grid info Id, or configures a new one in a fixed order. An
' optional edit mode keeps an AutoUpdateTable in AU, and closing the form or reloading the data
' asks to save pending changes first. Option Compare Text makes the string comparisons here
' case-insensitive.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.MyMsg
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyObjects
Imports System.Reflection
Public Class RooznamehListForm
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
    ''' <summary>
    ''' AU is Nothing outside edit mode. The save prompts and table rebinding run only when it is
    ''' set.
    ''' </summary>
    Private WithEvents AU As AutoUpdateTable
    ''' <summary>
    ''' Answers its GetArchiveName and GetDetailCode events from the focused grid row. CustomShow
    ''' attaches it to MainGrid and the operations menu.
    ''' </summary>
    Private WithEvents FlexiContext As New FlexibleDetailContextMenu
    Private _FromDate As String = ""
    ''' <summary>
    ''' The setter only refreshes the caption. The new value reaches the data only when the data
    ''' source reloads and DataSourceChange reads it.
    ''' </summary>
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
    ''' Unlike FromDate, this filters rows already loaded. Empty clears the filter on both date
    ''' columns. Otherwise the filter goes on one column, chosen by the calendar mode.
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
                    MainGridView.Columns("DocMiladiDate").FilterInfo = Nothing
                Else
                    Dim D As Boolean = LocalSets.MYDate.MiladiDate
                    Select Case D
                        Case True
                            ' In Miladi mode the value is embedded as a #...# date literal on
                            ' DocMiladiDate. For a value X the criteria become "DocMiladiDate
                            ' <=#X#".
                            MainGridView.Columns("DocMiladiDate").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo("DocMiladiDate " & "<=#" & _Todate & "#", "<=" & _Todate)
                        Case False
                            ' Otherwise the value is compared as a quoted string on DocDate,
                            ' giving "DocDate <='X'", so it must share that column's text format
                            ' for ordering to work.
                            MainGridView.Columns("DocDate").FilterInfo = New DevExpress.XtraGrid.Columns.ColumnFilterInfo("DocDate " & "<='" & _Todate & "'", "<=" & _Todate)
                    End Select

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
    ''' <summary>
    ''' FromDate is set before RefreshData so the reload queries with the new start. ToDate is
    ''' applied after the reload, as a filter on the refreshed rows. If the dialog is not filled,
    ''' nothing changes.
    ''' </summary>
    Private Sub FilterDateClick(ByVal o As Object, ByVal e As EventArgs) Handles محدودهتاریخگزارشToolStripMenuItem.Click
        Try
            Dim FromDateStr As String = Me.FromDate
            Dim ToDateStr As String = Me.ToDate
            Dim DI = GetInputDate.GetTowDates(FromDateStr, ToDateStr)
            If DI.Filled = True Then
                Me.FromDate = DI.FirstDate
                GridLayoutManagerCTRL1.RefreshData()
                Me.ToDate = DI.SeccondDate

            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub FlexiContext_GetArchiveName(ByRef AN As String) Handles FlexiContext.GetArchiveName
        AN = SelectedArchiveName()
    End Sub

    Private Sub FlexiContext_GetDetailCode(ByRef Code As Integer) Handles FlexiContext.GetDetailCode
        Code = SelectedDetailCode()
    End Sub

    Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged
        GridSettings()
    End Sub

    ''' <summary>
    ''' Prompts only when AU holds modified rows. No closes and drops the edits. Yes closes only if
    ''' Save succeeds. Cancel or any other answer keeps the form open. Settings are saved afterwards
    ''' even when the close was cancelled.
    ''' </summary>
    Private Sub Form_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If AU IsNot Nothing Then
            If AU.HasChange(DataRowState.Modified) = True Then
                Select Case MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton3, "", Me.Text, "")
                    Case MsgBoxResult.No

                    Case MsgBoxResult.Yes
                        If Save() = False Then
                            e.Cancel = True
                        End If

                    Case Else
                        e.Cancel = True
                End Select
            End If
        End If

        If ProgramSetting.Program.SaveFormOnExit Then SaveFormSetting()
    End Sub
    Private Sub LoadFormSetting()
        Try
            ' The settings key is the form name plus the grid info Id, so each grid definition
            ' keeps its own window bounds.
            Dim K As String = Me.Name & GridLayoutManagerCTRL1.GridInfoObject.Id
            SetFormBounds(Me, K)
            Menu1.Active()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub SaveFormSetting()
        Try
            Dim K As String = Me.Name & GridLayoutManagerCTRL1.GridInfoObject.Id
            ' Bounds are stored only in the Normal state, so maximized or minimized sizes never
            ' overwrite the saved rectangle.
            If Me.WindowState = FormWindowState.Normal Then MySetting.SqlSaveSetting("Interface." & K & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds), MySetting.SettingType.Normal)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' After a successful save, this undoes what entering edit mode did. It restores the grid
    ''' layout, drops AU and swaps the menu items back.
    ''' </summary>
    Private Sub SaveMenu_Click(sender As Object, e As EventArgs) Handles SaveMenu.Click
        If Save() = True Then
            AU.RestoreLastLayout(True)
            AU = Nothing
            SaveMenu.Visible = False
            قابلتغییرToolStripMenuItem.Visible = True
            شمارهگذاریاتوماتیکToolStripMenuItem.Visible = False
            نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = False
            GridLayoutManagerCTRL1.GridMenuEnable = True
        End If
    End Sub
    ''' <summary>
    ''' Returns False unless AU.Save completes without throwing and leaves no row errors in the
    ''' bound DataTable. Any row errors are listed for the user.
    ''' </summary>
    Private Function Save() As Boolean
        Try
            ' Closing the editor and updating the current row pushes a cell still being edited
            ' into the DataTable, so it gets saved.
            MainGridView.CloseEditor()
            MainGridView.UpdateCurrentRow()
            AU.Save()
            If CType(MainGrid.DataSource, DataTable).HasErrors Then
                Dim C As New Collection
                For Each row As DataRow In CType(MainGrid.DataSource, DataTable).GetErrors
                    C.Add(row.RowError)
                Next
                MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, C, Nothing)
            Else
                Save = True
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Function

    Private Sub معکوسکردنانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles معکوسکردنانتخابهاToolStripMenuItem.Click
        ' Inverts selection for each row handle from 0 to RowCount - 1, so selected rows become
        ' unselected and the reverse.
        For rowhandle As Integer = 0 To MainGridView.RowCount - 1
            MainGridView.InvertRowSelection(rowhandle)
        Next
    End Sub

    Private Sub کپیدرحافظهToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles کپیدرحافظهToolStripMenuItem.Click
        Me.MainGridView.CopyToClipboard()
    End Sub

    Private Sub حذفموقتانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles حذفموقتانتخابهاToolStripMenuItem.Click
        Me.MainGridView.DeleteSelectedRows()
    End Sub

    ''' <summary>
    ''' Writes Start + I*Step into UserRowNo by row handle. For example, Start 10 and Step 5 give
    ''' 10, 15, 20 down the rows. Nothing changes if the input dialog returns False.
    ''' </summary>
    Private Sub شمارهگذاریاتوماتیکToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles شمارهگذاریاتوماتیکToolStripMenuItem.Click
        With MainGridView
            Dim Start As Integer = 0
            Dim [Step] As Integer = 0
            If InputDataForAutoNumberingFrm.CustomShow(Start, [Step]) = False Then Exit Sub
            For I As Integer = 0 To .RowCount - 1
                .SetRowCellValue(I, "UserRowNo", Start + (I * [Step]))
            Next
        End With
    End Sub

    ''' <summary>
    ''' A new instance is created up front. It is closed if an existing form for the same grid info
    ''' Id is found, and disposed if setup throws. A UserCanceledException is disposed of silently,
    ''' without an error box.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal GIM As GridInfosManager.GridInfosCLS, Optional ByVal FromDate As String = "", Optional ByVal ToDate As String = "")
        Dim RooznamehListForm As New RooznamehListForm
        Try
            Try
                ' If the active MDI child is another form type, the cast throws. If there is none,
                ' accessing MIF throws. A mismatched Id throws on purpose. Each case falls through
                ' to searching all open forms.
                Dim MIF = CType(AppVar.MainMIDIForm.ActiveMdiChild, RooznamehListForm)
                If MIF.GridLayoutManagerCTRL1.GridInfoObject.Id <> GIM.Id Then Throw New Exception()
                MIF.Show()
                MIF.Focus()
                RooznamehListForm.Close()
                Exit Sub
            Catch ex As Exception
                Dim Forms = My.Application.OpenForms.FindForm(RooznamehListForm, True)
                For Each F As RooznamehListForm In Forms
                    If F.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id Then
                        F.WindowState = FormWindowState.Normal
                        F.Show()
                        F.Focus()
                        RooznamehListForm.Close()
                        Exit Sub
                    End If
                Next
            End Try
            ' GridInfoObject must be assigned before RestoreDefaultLayout and RestoreDataSource,
            ' since both work from it.
            RooznamehListForm.GridLayoutManagerCTRL1.GridInfoObject = GIM
            RooznamehListForm.FlexiContext.Grid = RooznamehListForm.MainGrid
            RooznamehListForm.FlexiContext.MenuItem = RooznamehListForm.عملیاتاسنادToolStripMenuItem
            RooznamehListForm.GridLayoutManagerCTRL1.RestoreDefaultLayout()
            RooznamehListForm.MdiParent = AppVar.MainMIDIForm
            CustomizeGridApearence(RooznamehListForm.MainGrid)
            ' The dates are set before RestoreDataSource so the first load already uses FromDate
            ' as its parameter.
            RooznamehListForm.FromDate = FromDate
            If ToDate <> "" Then RooznamehListForm.ToDate = ToDate
            RooznamehListForm.GridLayoutManagerCTRL1.RestoreDataSource()
            RooznamehListForm.Show()
            RooznamehListForm.LoadFormSetting()
            RooznamehListForm.Focus()
            GridLayoutManagerCTRL.FocusFirstCol(RooznamehListForm.MainGridView)
            GridLayoutManagerCTRL.FocusLastRow(RooznamehListForm.MainGridView)
        Catch ex As Exception
            If TypeOf ex IsNot UserCanceledException Then MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
            If RooznamehListForm IsNot Nothing Then RooznamehListForm.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Only FromDate appears in the caption. It is left out when empty or equal to one of the two
    ''' blank masks.
    ''' </summary>
    Private Sub MakeCaption()
        Dim C As String = ""
        C = My.Resources.RooznamehListCaption
        If FromDate <> "" And FromDate <> "00/00/00" And FromDate <> "__/__/__" Then C &= "    " & My.Resources.DateIntervalStr & FromDate
        Me.Text = C
    End Sub
    ''' <summary>
    ''' Colours every row whose AmmountIn is greater than zero. A Transparent setting turns the
    ''' highlight off. This runs on each layout change.
    ''' </summary>
    Private Sub GridSettings()

        If ProgramSetting.Appearance.DocRowAmmountInColor <> Color.Transparent Then
            Dim fc As DevExpress.XtraGrid.StyleFormatCondition = New DevExpress.XtraGrid.StyleFormatCondition()
            fc.Condition = DevExpress.XtraGrid.FormatConditionEnum.Greater
            fc.Value1 = 0
            fc.Appearance.BackColor = ProgramSetting.Appearance.DocRowAmmountInColor
            fc.Appearance.Options.UseBackColor = True
            fc.Column = MainGridView.Columns("AmmountIn")
            fc.ApplyToRow = True
            MainGridView.FormatConditions.Add(fc)
        End If
    End Sub

    ''' <summary>
    ''' Asks about unsaved edits the same way as closing. Setting Cancel stops the reload, and a
    ''' failed save also cancels it.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        If AU IsNot Nothing Then
            If AU.HasChange(DataRowState.Modified) = True Then
                Select Case MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question + MsgBoxStyle.DefaultButton3, "", Me.Text, "")
                    Case MsgBoxResult.No

                    Case MsgBoxResult.Yes
                        If Save() = False Then
                            Cancel = True
                        End If

                    Case Else
                        Cancel = True
                End Select
            End If
        End If


        ' In Miladi mode a non-empty FromDate is parsed with CDate, so it must be a parseable date string.
        Select Case LocalSets.MYDate.MiladiDate
            Case True
                If FromDate = "" Then
                    Cmd.Parameters("@FromDate", FromDate)
                Else
                    Cmd.Parameters("@FromDate", LocalSets.MYDate.ConvertToDBDate(CDate(FromDate)))
                End If
            Case False
                ' Outside Miladi mode the string is sent unchanged, including when it is empty.
                Cmd.Parameters("@FromDate", FromDate)
        End Select

    End Sub

    ''' <summary>
    ''' Rebinds AU to each newly loaded DataTable, so edit tracking follows the current rows after a
    ''' refresh.
    ''' </summary>
    Private Sub GridView_DataSourceChanged(sender As Object, e As EventArgs) Handles MainGridView.DataSourceChanged
        If AU IsNot Nothing Then AU.SetDatatable(CType(MainGrid.DataSource, DataTable))
    End Sub
    ''' <summary>
    ''' InitializeAutoUpdate receives AU and the following lines use it, so it must leave AU set.
    ''' The grid menu is disabled while editing.
    ''' </summary>
    Private Sub قابلتغییرToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles قابلتغییرToolStripMenuItem.Click
        Try
            AutoUpdateTable.InitializeAutoUpdate(AU, MainGridView, "STPGridEdit_DocDetail", "DetailCode", "", True, Nothing, Nothing)
            AU.MakeGridEditable(False)
            AU.SetDatatable(CType(MainGrid.DataSource, DataTable))
            SaveMenu.Visible = True
            قابلتغییرToolStripMenuItem.Visible = False
            شمارهگذاریاتوماتیکToolStripMenuItem.Visible = True
            نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = True
            GridLayoutManagerCTRL1.GridMenuEnable = False
        Catch ex As Exception
            ' On failure the layout is restored and AU cleared, so the form returns to read-only
            ' mode and the menus stay unchanged.
            If AU IsNot Nothing Then AU.RestoreLastLayout(True)
            AU = Nothing
            MyErrorMsgBox(ex, My.Resources.NotPosibleToEditTableErr, False, "")
        End Try
    End Sub

    Private Sub نوشتاطلاعاتجمعیدرستونToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Click
        AutoUpdateTable.FillSelectedColByValue(MainGridView, Nothing)
    End Sub

    ''' <summary>
    ''' Does nothing with no selected rows, or when the name prompt returns Nothing. The success box
    ''' appears only if the update reports True.
    ''' </summary>
    Private Sub بایگانیمواردانتخابیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles بایگانیمواردانتخابیToolStripMenuItem.Click
        If MainGridView.SelectedRowsCount = 0 Then Exit Sub
        Dim NN As String = GetDocRowsArchiveName("")
        If NN Is Nothing Then Exit Sub
        If UpdateDocRowsArchiveName(MainGridView, MainGridView.GetSelectedRows, NN) Then MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
    End Sub

    ''' <summary>
    ''' Both the edit and archive items depend on the same row-edit policy.
    ''' </summary>
    Private Sub RooznamehListForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        قابلتغییرToolStripMenuItem.Enabled = (CheckPolicy(UsermanagerCls.PolicyEnum.document_SimpleRowEdit, True))
        بایگانیمواردانتخابیToolStripMenuItem.Enabled = (CheckPolicy(UsermanagerCls.PolicyEnum.document_SimpleRowEdit, True))
    End Sub
End Class
