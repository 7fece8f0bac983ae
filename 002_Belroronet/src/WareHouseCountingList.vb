' An MDI child form that lists warehouse counting records in a DevExpress grid and lets them be
' edited while AU is set. CustomShow reuses an open form whose grid info id matches, or creates,
' shows and sizes a new one. On load the layout is restored and the data fetched, and each new
' data source is handed to AU. Save commits the grid's pending edits through AU and reports row
' errors. Closing the form or changing its data source asks the user about unsaved changes first.
Imports System.Windows.Forms
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports System.Reflection
Imports PelvaVel

Public Class WareHouseCountingList
#Region "ChildFormProperties"
    Inherits DevExpress.XtraEditors.XtraForm
    Public ChildFormProperties As New FormTools.ChildFormProperties(Me, FormTools.FormTypeEnum.MdiSizeable, Nothing)
#End Region

#Region "داده های سراسری"
    ''' <summary>
    ''' While AU is not Nothing the form is in edit mode: closing and data source changes check it
    ''' for pending changes, and a successful save through the menu sets it back to Nothing.
    ''' </summary>
    Private WithEvents AU As AutoUpdateTable
    ''' <summary>
    ''' Receives the grid and its menu item on load, and asks the form for the focused counting id
    ''' through GetWarehouseCountingCode.
    ''' </summary>
    Private WithEvents ContMenu As FlexibleDetailContextMenu = New FlexibleDetailContextMenu

#End Region
#Region "تنظیمات گرید"
    ''' <summary>
    ''' Adds a condition that colours a whole row with the temp-invoice colour when its IsTemp cell
    ''' equals True; nothing is added when that colour is Transparent, and any exception is ignored.
    ''' </summary>
    Private Sub GridSettings()
        Try
            If ProgramSetting.Appearance.TempInvoiceColor <> Color.Transparent Then
                Dim SFC As StyleFormatCondition = New StyleFormatCondition
                SFC.Condition = FormatConditionEnum.Equal
                SFC.Value1 = True
                SFC.Appearance.BackColor = ProgramSetting.Appearance.TempInvoiceColor
                SFC.Appearance.Options.UseBackColor = True
                SFC.Column = Me.MainGridView.Columns("IsTemp")
                SFC.ApplyToRow = True
                MainGridView.FormatConditions.Add(SFC)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' The condition is tied to a column of the current layout, so it is added again after each
    ''' layout change.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL1_LayoutChanged() Handles GridLayoutManagerCTRL1.LayoutChanged
        GridSettings()
    End Sub
#End Region
#Region "عمومی"
    ''' <summary>
    ''' Without GIM, the default grid info for "WareHouseCountingList" is used, so forms are told
    ''' apart by grid info id.
    ''' </summary>
    Public Shared Sub CustomShow(Optional ByVal GIM As GridInfosManager.GridInfosCLS = Nothing)
        Dim NewForm As New WareHouseCountingList
        Try
            If GIM Is Nothing Then
                GIM = (New GridInfosManager("WareHouseCountingList", Nothing)).DefaultGridInfo()
            End If
            '''''''''''''''''''''''''''''''
            '''''''''''''''''''''''''''''''
            ''چک کردم ببینم این جدول نمایش داده شده است یا خیر
            Try
                ' If the active MDI child is this form type with the same id, the new form is
                ' dropped; a different id, a different child type or no child lands in the Catch,
                ' which searches every open form.
                Dim CurChild As WareHouseCountingList = AppVar.MainMIDIForm.ActiveMdiChild
                If Not CurChild.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id Then
                    Throw New Exception
                Else
                    NewForm.Close()
                    Exit Sub
                End If
            Catch ex As Exception


                ' The first open form with a matching id is restored, shown and focused, and the
                ' unused new form is closed.
                For Each Frm As WareHouseCountingList In GDI.FindForm(My.Application.OpenForms, NewForm, True)
                    If Frm.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id Then
                        Frm.WindowState = FormWindowState.Normal
                        Frm.Show()
                        Frm.Focus()
                        NewForm.Close()
                        Exit Sub
                    End If
                Next
            End Try
            ''
            ''''''''''''''''''''''''''''''''''
            ''''''''''''''''''''''''''''''''''
            NewForm.GridLayoutManagerCTRL1.GridInfoObject = GIM
            ' The grid info is assigned before Show so that Load restores and refreshes with it;
            ' LoadFormSetting runs after Show because its bounds key uses the id.
            NewForm.MdiParent = AppVar.MainMIDIForm
            NewForm.Show()
            NewForm.LoadFormSetting()
            GridLayoutManagerCTRL.FocusFirstCol(NewForm.MainGridView)
            GridLayoutManagerCTRL.FocusLastRow(NewForm.MainGridView)


        Catch ex As Exception
            ' On any failure the half-built form is disposed and the error is shown.
            NewForm.Dispose()
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

#End Region
#Region "عملیات عمومی گرید"

    ''' <summary>
    ''' Keeps AU working on whatever table the grid now shows.
    ''' </summary>
    Private Sub GridView_DataSourceChanged(sender As Object, e As EventArgs) Handles MainGridView.DataSourceChanged
        If AU IsNot Nothing Then
            AU.SetDatatable(MainGrid.DataSource)
        End If
    End Sub

    ''' <summary>
    ''' Inverts the selection of each row index from 0 to RowCount - 1.
    ''' </summary>
    Private Sub معکوسکردنانتخابهاToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles معکوسکردنانتخابهاToolStripMenuItem.Click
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
#End Region

    Private Sub GridControl1_DataSourceChanged(sender As Object, e As EventArgs) Handles MainGrid.DataSourceChanged
    End Sub
    ''' <summary>
    ''' Closing the editor and updating the current row push a cell still being edited into the
    ''' table before AU.Save. Returns True only when the table has no row errors; otherwise each
    ''' RowError is listed in a message, and the function returns False, as it also does after an
    ''' exception.
    ''' </summary>
    Private Function Save() As Boolean
        Try
            MainGridView.CloseEditor()
            MainGridView.UpdateCurrentRow()
            AU.Save()

            Dim DT As DataTable = MainGrid.DataSource
            If DT.HasErrors Then
                Dim ColErr As Collection = New Collection
                Dim DRs() As DataRow = MainGrid.DataSource.GetErrors
                For Each DR As DataRow In DRs
                    ColErr.Add(DR.RowError)
                Next
                MyMsg.MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, ColErr, Nothing)
            Else
                Return True
            End If

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))

        End Try

    End Function

    ''' <summary>
    ''' After a successful save, AU restores the earlier layout and is dropped, the save item is
    ''' hidden, the editable item is shown and the grid menu is turned on again.
    ''' </summary>
    Private Sub Save_Click(sender As Object, e As EventArgs) Handles SaveMenu.Click
        If Save() Then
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
            ' Added, deleted or modified rows trigger the prompt, with Cancel as default: No
            ' closes and drops the changes, Yes closes only if Save succeeds, and anything else
            ' keeps the form open.
            If AU.HasChange(DataRowState.Added Or DataRowState.Deleted Or DataRowState.Modified) Then
                Select Case MyMsg.MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "", Me.Text, "")
                    Case MsgBoxResult.No


                    Case MsgBoxResult.Yes
                        If Not Save() Then
                            e.Cancel = True
                        End If
                    Case Else
                        e.Cancel = True
                End Select
            End If
        End If
        ' Bounds are saved whenever the setting is on, even when the close was cancelled.
        If ProgramSetting.Program.SaveFormOnExit Then
            SaveFormSetting()
        End If

    End Sub
    Private Sub LoadFormSetting()
        Try
            ' The form name followed by the grid info id, for example id 5 appended to the name,
            ' gives each grid info its own stored bounds.
            Dim Key As String = MyBase.Name & GridLayoutManagerCTRL1.GridInfoObject.Id
            SetFormBounds(Me, Key)
            Menu1.Active()
        Catch ex As Exception

        End Try


    End Sub

    Private Sub SaveFormSetting()
        Try
            Dim Key As String = MyBase.Name & GridLayoutManagerCTRL1.GridInfoObject.Id
            ' Bounds are stored only in Normal state, so a maximized or minimized size never
            ' replaces the saved one.
            If MyBase.WindowState = FormWindowState.Normal Then
                MySetting.SqlSaveSetting("Interface." & Key & "Bound", MySetting.ConvertBoundToSrting(MyBase.Bounds), MySetting.SettingType.General)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The grid is styled and its layout restored before the data is fetched; the context menu is
    ''' then tied to the grid and its menu item.
    ''' </summary>
    Private Sub FactorListForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CustomizeGridApearence(MainGrid)
        GridLayoutManagerCTRL1.RestoreDefaultLayout()
        GridLayoutManagerCTRL1.RefreshData()
        ContMenu.Grid = MainGrid
        ContMenu.MenuItem = عملیاتاسنادToolStripMenuItem
    End Sub
    ''' <summary>
    ''' A focused value of Nothing converts to 0, and a read or conversion that throws also returns
    ''' 0.
    ''' </summary>
    Private Function SelectedCode() As Integer
        Try
            Return MainGridView.GetFocusedRowCellValue("WarehouseCountingId")
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Private Sub ContMenu_GetWarehouseCountingCode(ByRef Code As Integer) Handles ContMenu.GetWarehouseCountingCode
        ' Unlike SelectedCode there is no Try here, so a value that cannot convert raises the
        ' error in the menu's call.
        Code = MainGridView.GetFocusedRowCellValue("WarehouseCountingId")
    End Sub

    ''' <summary>
    ''' Only modified rows trigger the prompt here, unlike closing; setting Cancel to True stops the
    ''' grid from loading the new data.
    ''' </summary>
    Private Sub GridLayoutManagerCTRL1_DataSourceChange(Cmd As MySqlServer.CustomCommand, ByRef Cancel As Boolean) Handles GridLayoutManagerCTRL1.DataSourceChange
        If AU IsNot Nothing Then
            If AU.HasChange(DataRowState.Modified) Then
                Select Case MyMsg.MyMsgBox(My.Resources.SaveChangesMSG, MsgBoxStyle.Question + MsgBoxStyle.YesNoCancel + MsgBoxStyle.DefaultButton3, "", Me.Text, "")
                    Case MsgBoxResult.No


                    Case MsgBoxResult.Yes
                        If Not Save() Then
                            Cancel = True
                        End If
                    Case Else
                        Cancel = True
                End Select
            End If

        End If
    End Sub
End Class
