' Lets users edit goods quota rows in a grid whose table comes from the stored procedure
' STPListGoodsQuota through an AutoUpdateTable. Load fills the grid and the visitor, warehouse and
' goods lookups, then picks the Miladi or Shamsi date editor for the grid and the ribbon date
' fields. Choosing a good in a row copies the ribbon start and end dates into that row. Save turns
' each row's Shamsi dates into Miladi columns and hands the table to AU, and delete-all clears the
' table. Load, save and delete-all each reload the grid with the same four steps.
Imports System.Data.SqlClient
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PelvaVel.myTools

Public Class GoodsQuotaForm : Implements IMDIChildWithDefaultRibbonPageWhenMerged

    ''' <summary>
    ''' Set from the goods popup's width each time that popup closes.
    ''' </summary>
    Dim GoodCmbPopupWidth As Integer
    ''' <summary>
    ''' Declared WithEvents so that the Beforeupdate and Updating handlers below attach to this
    ''' instance.
    ''' </summary>
    Private WithEvents AU As New AutoUpdateTable
    Private Sub ZoneForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        SetZoneList()
        SetVisitorCMB()
        SetWareHouseCMB()
        SetGoodsCMB()

        ' The Miladi setting selects which editor the date column and the ribbon StartDate and
        ' EndDate share. The Shamsi editor first gets a RegEx mask taken from DateBoxCustomize.
        If LocalSets.MYDate.MiladiDate Then
            ColDate.ColumnEdit = Me.GridMiladiDateEditor
            StartDate.Edit = Me.GridMiladiDateEditor
            EndDate.Edit = Me.GridMiladiDateEditor
        Else
            GridDateEditor.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
            GridDateEditor.Mask.EditMask = LocalSets.MYDate.DateBoxCustomize(Nothing).EditMask
            ColDate.ColumnEdit = Me.GridDateEditor
            StartDate.Edit = Me.GridDateEditor
            EndDate.Edit = Me.GridDateEditor
        End If
        ' Both ribbon dates default to today and are the values copied into a row when its good is
        ' chosen.
        StartDate.EditValue = AppVar.TodayDate
        EndDate.EditValue = AppVar.TodayDate
    End Sub

    'load goods quota list in grid
    Private Sub SetZoneList()
        ' The select command is set before FilledDT runs it, and AutoUpdate and ContinueWithError
        ' are set only after the table is bound.
        AU.SelectCMd = AU.MakeCommand("[STPListGoodsQuota]")
        Me.MainGrid.DataSource = AU.FilledDT()
        AU.AutoUpdate = True
        AU.ContinueWithError = True
    End Sub
    'load visitor list into lookupedit
    Private Sub SetVisitorCMB()
        ' One table feeds both the grid lookup and the ribbon combo, so both resolve the same
        ' AccountSysCode values.
        Dim dt As DataTable = InvoiceCls.VisitorsList(False)
        VisitorLookUpCMB.DataSource = dt
        VisitorLookUpCMB.ValueMember = "AccountSysCode"
        VisitorLookUpCMB.DisplayMember = "Title"

        VisitorRibbonCMB.DataSource = dt
        VisitorRibbonCMB.ValueMember = "AccountSysCode"
        VisitorRibbonCMB.DisplayMember = "Title"
    End Sub
    Private Sub SetWareHouseCMB()
        ' Warehouse rows are keyed by SysCode for the grid's zone column.
        Dim dt As DataTable = GoodCls.WareHouseList(0, False)
        ZoneLookUpEdit.DataSource = dt
        ZoneLookUpEdit.ValueMember = "SysCode"
        ZoneLookUpEdit.DisplayMember = "Title"

    End Sub
    'load goods list into gridlookup
    Private Sub SetGoodsCMB()
        ' The goods list is wrapped in a BindingSource, and the customizer loads the saved layout
        ' before applying its default settings.
        Dim bs = New BindingSource
        bs.DataSource = GoodCls.ListForSellInvoice(0, 0, False, 0, False)
        GoodsGridLookUp.DataSource = bs

        Dim obj As New Customizer.GridLookUpEditRepositoryCustomizer(GoodsGridLookUp, "Title")
        obj.LoadLayout("factorgoodcmbloockupgrid")
        obj.SetDefaultSettings()

    End Sub
    'hide in place editor when escape key pressed
    Private Sub ComboKeyPressed(s As Object, e As KeyPressEventArgs) Handles GoodsGridLookUp.KeyPress
        ' e.KeyChar is the key pressed by the user  
        If e.KeyChar = ChrW(27) Then MainGridView.FocusedColumn.View.HideEditor()
    End Sub
    ''' <summary>
    ''' Down arrow opens the lookup popup through a late-bound call, and any exception from it is
    ''' ignored.
    ''' </summary>
    Sub ComboEditor_KeyDown(sender As Object, e As KeyEventArgs) Handles GoodsGridLookUp.KeyDown
        If e.KeyData = Keys.Down Then
            Try
                CType(sender, Object).showpopup()
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' On close-up, records the popup width and removes every column's filter from the lookup view,
    ''' so the next popup starts unfiltered.
    ''' </summary>
    Private Sub GoodsGridLookUp_CloseUp(sender As Object, e As DevExpress.XtraEditors.Controls.CloseUpEventArgs) Handles GoodsGridLookUp.CloseUp
        Dim form As DevExpress.Utils.Win.IPopupControl = sender
        Dim LookupForm As DevExpress.XtraEditors.Popup.PopupGridLookUpEditForm = form.PopupWindow
        GoodCmbPopupWidth = LookupForm.Width()
        For i = 0 To GoodsGridLookUp.View.Columns.Count - 1
            CType(GoodsGridLookUp.View, DevExpress.XtraGrid.Views.Base.ColumnView).ActiveFilter.Remove((CType(GoodsGridLookUp.View, DevExpress.XtraGrid.Views.Base.ColumnView).Columns(i)))
        Next
    End Sub
    ''' <summary>
    ''' Each popup opens at a fixed width of 500, whatever width was recorded at the last close-up.
    ''' </summary>
    Private Sub GoodsGridLookUp_Popup(sender As Object, e As EventArgs) Handles GoodsGridLookUp.Popup
        Dim form As DevExpress.Utils.Win.IPopupControl = sender
        Dim LookupForm As DevExpress.XtraEditors.Popup.PopupGridLookUpEditForm = form.PopupWindow
        LookupForm.Width = 500
    End Sub

    Private Sub MainGridView_ValidateRow(sender As Object, e As DevExpress.XtraGrid.Views.Base.ValidateRowEventArgs) Handles MainGridView.ValidateRow
        Dim dr As DataRowView = Nothing

        ' A row whose GoodCode is null or 0 after NullFilter has its edit cancelled. For example,
        ' a new row left without a good is discarded.
        If myTools.DataTools.NullFilter(Me.MainGridView.GetRowCellValue(e.RowHandle, "GoodCode"), 0) = 0 Then
            CType(e.Row, System.Data.DataRowView).CancelEdit()
        End If
    End Sub

    Private Sub MainGridView_CellValueChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.CellValueChangedEventArgs) Handles MainGridView.CellValueChanged
        Dim dr As DataRowView = Nothing

        Dim g As GoodCls = Nothing

        Try
            dr = MainGridView.GetRow(e.RowHandle)

            ' Only a change to GoodCode does any work. Any other column leaves at once.
            Select Case LCase(e.Column.FieldName)
                Case "goodcode"
                    ' Only a positive good code stamps the row with the current ribbon start and
                    ' end dates.
                    If myTools.DataTools.NullFilter(e.Value, 0) > 0 Then
                        g = New GoodCls(CInt(e.Value))
                        dr("SartDateShamsi") = StartDate.EditValue
                        dr("EndDateShamsi") = EndDate.EditValue
                    End If
                Case Else
                    Exit Sub
            End Select

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try

    End Sub
    ''' <summary>
    ''' Deleted rows stay in the table in the Deleted state, and the save loop skips them.
    ''' </summary>
    Private Sub MainGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles MainGridView.KeyUp
        If e.KeyCode = Keys.Delete Then
            MainGridView.DeleteSelectedRows()
        End If
    End Sub
    'move focus to next cell
    Private Sub MaingridEnterPressed(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MainGrid.KeyUp
        ' This handler is on the grid control's KeyUp, separate from the view's KeyUp handler
        ' above.
        If e.KeyCode = Keys.Enter Then
            FocuseNextCol()
        End If
    End Sub

    ''' <summary>
    ''' Walks visible indexes downward until it finds a focusable, writable column. Example: from
    ''' index 2 it tries 1, then 0. Below 0 it wraps to Columns.Count - 1 and moves one row on, or
    ''' to handle -999998 near the end. A wrapped index past the visible columns gives Nothing, and
    ''' the loop keeps counting down.
    ''' </summary>
    Private Sub FocuseNextCol()
        Dim ColIndex As Integer = MainGridView.FocusedColumn.VisibleIndex
        While True
            ColIndex -= 1
            If ColIndex < 0 Then
                ColIndex = MainGridView.Columns.Count - 1
                If MainGridView.FocusedRowHandle < MainGridView.RowCount - 2 And MainGridView.FocusedRowHandle <> -999998 Then
                    MainGridView.FocusedRowHandle += 1
                Else : MainGridView.FocusedRowHandle = -999998
                End If
            End If
            Dim newCol As DevExpress.XtraGrid.Columns.GridColumn = MainGridView.GetVisibleColumn(ColIndex)
            If newCol Is Nothing Then Continue While
            If newCol.OptionsColumn.AllowFocus And Not newCol.OptionsColumn.ReadOnly Then
                MainGridView.FocusedColumn = newCol
                Exit While
            End If

        End While
    End Sub
    ''' <summary>
    ''' A new instance is always built. An open instance is looked for only when casting the active
    ''' MDI child throws. If the search finds one, that instance is restored and focused and the new
    ''' one is closed. Otherwise, including when there is no active child, the new form is shown.
    ''' </summary>
    Public Shared Sub CustomShow()
        Dim M = New GoodsQuotaForm
        Try
            Try
                Dim FF = CType(AppVar.MainMIDIForm.ActiveMdiChild, GoodsQuotaForm)
            Catch ex As Exception
                Dim tmpFormFinder As GoodsQuotaForm = GDI.FindForm(My.Application.OpenForms, M, False)
                If tmpFormFinder IsNot Nothing Then
                    tmpFormFinder.WindowState = FormWindowState.Normal
                    tmpFormFinder.Show()
                    tmpFormFinder.Focus()
                    M.Close()
                    Exit Sub
                End If
            End Try

            M.MdiParent = AppVar.MainMIDIForm
            M.Show()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBTN.ItemClick
        Me.Close()
    End Sub

    ''' <summary>
    ''' CloseEditor and UpdateCurrentRow push any pending cell edit into the DataTable before the
    ''' rows are read.
    ''' </summary>
    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles SaveBTN.ItemClick
        Try
            MainGridView.CloseEditor()
            MainGridView.UpdateCurrentRow()
            Dim dt As DataTable = CType(Me.MainGrid.DataSource, DataTable)
            Dim stdate As Date = New Date
            Dim enddate As Date = New Date

            For Each dr As DataRow In dt.Rows
                ' Deleted rows are skipped because reading their current field values throws.
                If dr.RowState = DataRowState.Deleted Then Continue For
                Try
                    ' A row whose dates fail to convert shows the error and stops the whole save
                    ' before AU.Save.
                    stdate = LocalSets.MYDate.CCDate(CStr(dr("SartDateShamsi")))
                    enddate = LocalSets.MYDate.CCDate(CStr(dr("EndDateShamsi")))
                    ' A start date later than its end date shows an error and stops the save. Rows
                    ' checked before it keep their new Miladi values, but AU.Save is never
                    ' reached.
                    If stdate > enddate Then
                        MyMsg.MyErrorMsgBox(My.Resources.EndDateSmallThanStarDateErr, Nothing, "")
                        Exit Sub
                    Else
                        dr("StartDateMiladi") = stdate
                        dr("EndDateMiladi") = enddate
                    End If
                Catch ex As Exception
                    MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
                    Exit Sub
                End Try

            Next
            ' AU receives the grid's table, saves it, and then the grid is reloaded with the same
            ' steps as SetZoneList.
            AU.SetDatatable(dt)
            AU.Save()
            AU.SelectCMd = AU.MakeCommand("[STPListGoodsQuota]")
            Me.MainGrid.DataSource = AU.FilledDT()
            AU.AutoUpdate = True
            AU.ContinueWithError = True

            MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub


    ''' <summary>
    ''' Passed ByRef, so AU ends up with the grid's current table as its update source.
    ''' </summary>
    Private Sub AU_Beforeupdate(ByRef DT As DataTable) Handles AU.Beforeupdate
        DT = CType(Me.MainGrid.DataSource, DataTable)
    End Sub

    Private Sub AU_Updating(sender As Object, e As SqlRowUpdatingEventArgs) Handles AU.Updating

    End Sub

    ''' <summary>
    ''' The page is given the form's caption before it is returned for ribbon merging.
    ''' </summary>
    Public Function DefaultRibbonPage() As DevExpress.XtraBars.Ribbon.RibbonPage Implements IMDIChildWithDefaultRibbonPageWhenMerged.DefaultRibbonPage
        VisitScadulePage.Text = Me.Text
        Return VisitScadulePage
    End Function

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' The command has no WHERE clause, so it removes every quota row. It runs only on Yes, and
        ' No does nothing.
        Using cmd = New CustomCommand("delete GoodsQuotaTBL", Nothing, CommandType.Text, Nothing, False, False, 0)
            Try
                Select Case MyMsg.MyMsgBox(My.Resources.DeleteVisitorScaduleMSG, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton3, "", Me.Text, "")
                    Case MsgBoxResult.No

                    Case MsgBoxResult.Yes
                        cmd.Execute(False)
                        'load goods quota list in grid
                        AU.SelectCMd = AU.MakeCommand("[STPListGoodsQuota]")
                        Me.MainGrid.DataSource = AU.FilledDT()
                        AU.AutoUpdate = True
                        AU.ContinueWithError = True

                End Select
            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
            End Try
        End Using
    End Sub

End Class
