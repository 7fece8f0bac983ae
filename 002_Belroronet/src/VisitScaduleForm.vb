' Shows an editable grid of visit schedule rows loaded through the AU table object from the
' STPListVisitScadule procedure, with lookups for visitors and zones and a date editor chosen by
' the calendar setting. Ribbon buttons fill the grid with one row per day between two dates for a
' chosen visitor, save the table through AU, or delete every stored schedule row and reload.
' Saving first copies each row's ShamsiDate text into its date column, then turns known database
' error texts into resource messages. CustomShow reuses an open instance instead of opening a
' second one.
Imports DevExpress.Utils.Menu
Imports PelvaVel
Public Class VisitScaduleForm
    Implements IMDIChildWithDefaultRibbonPageWhenMerged

    Private Sub ZoneForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetZoneList()
        SetVisitorCMB()
        SetZoneCMB()
        ' The grid's date column and both range editors share one repository editor. In the
        ' non-Miladi branch that editor gets a regex mask taken from DateBoxCustomize.
        If LocalSets.MYDate.MiladiDate Then
            ColDate.ColumnEdit = GridMiladiDateEditor
            StartDate.Edit = GridMiladiDateEditor
            EndDate.Edit = GridMiladiDateEditor
        Else
            GridDateEditor.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
            GridDateEditor.Mask.EditMask = LocalSets.MYDate.DateBoxCustomize(Nothing).EditMask
            ColDate.ColumnEdit = GridDateEditor
            StartDate.Edit = GridDateEditor
            EndDate.Edit = GridDateEditor
        End If
    End Sub

    Private Sub SetZoneList()
        AU.SelectCMd = AU.MakeCommand("[STPListVisitScadule]")
        VisitScaduleGrid.DataSource = AU.FilledDT
        AU.AutoUpdate = True
        AU.ContinueWithError = True
    End Sub
    Private Sub SetVisitorCMB()
        ' Both visitor lookups are bound to the same DataTable and store AccountSysCode while
        ' showing Title.
        Dim dt As DataTable = InvoiceCls.VisitorsList(False)
        VisitorLookUpCMB.DataSource = dt
        VisitorLookUpCMB.ValueMember = "AccountSysCode"
        VisitorLookUpCMB.DisplayMember = "Title"
        VisitorRibbonCMB.DataSource = dt
        VisitorRibbonCMB.ValueMember = "AccountSysCode"
        VisitorRibbonCMB.DisplayMember = "Title"
    End Sub
    Private Sub SetZoneCMB()
        Dim dt As DataTable = ContactCLS.ZoneList
        ZoneLookUpEdit.DataSource = dt
        ZoneLookUpEdit.ValueMember = "ID"
        ZoneLookUpEdit.DisplayMember = "Zone"
    End Sub
    Private Sub MainGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles VisitScaduleView.KeyUp
        ' sender is used late-bound as the grid view. Any exception from the delete, such as when
        ' no row is focused, is swallowed, so the key press simply does nothing.
        If e.KeyCode = Keys.Delete Then
            Try
                sender.DeleteRow(sender.FocusedRowHandle)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Public Shared Sub CustomShow()
        Dim frmobj As New VisitScaduleForm
        Try
            Try
                ' When the active child is not an instance of this form, open forms are searched
                ' for an existing instance; one found is brought forward while the new one is
                ' closed.
                Dim fm As VisitScaduleForm = TryCast(AppVar.MainMIDIForm.ActiveMdiChild, VisitScaduleForm)
                If fm Is Nothing Then fm = PelvaVel.GDI.FindForm(My.Application.OpenForms, frmobj, False)
                If fm IsNot Nothing Then
                    fm.WindowState = FormWindowState.Normal
                    fm.Show()
                    fm.Focus()
                    ' The probe instance was never shown, so closing it only discards it.
                    frmobj.Close()
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
            frmobj.MdiParent = AppVar.MainMIDIForm
            frmobj.Show()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

#Region "Ok Cancel Btn"

    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBTN.ItemClick
        Me.Close()
    End Sub

    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles SaveBTN.ItemClick
        Try
            ' Pushes the open cell editor's value into the DataTable first; without it the last
            ' typed cell would be missing from the save.
            VisitScaduleView.CloseEditor()
            VisitScaduleView.UpdateCurrentRow()
            Dim DT As DataTable = VisitScaduleGrid.DataSource
            For Each r As DataRow In DT.Rows
                ' Fields of a deleted DataRow cannot be read, so those rows are skipped but still
                ' reach AU as deletions.
                If r.RowState <> DataRowState.Deleted Then
                    ' The stored date is always rebuilt from the ShamsiDate text, so an edited
                    ' ShamsiDate wins over any earlier date value.
                    r("date") = LocalSets.MYDate.CCDate(r("ShamsiDate"))
                End If
            Next
            AU.SetDatatable(DT)
            AU.Save()
            ' With AU.ContinueWithError set, failed rows keep a RowError instead of stopping the
            ' save. Two SQL Server messages are replaced by resource texts, and every other error
            ' text is shown as it stands.
            If DirectCast(VisitScaduleGrid.DataSource, DataTable).HasErrors Then
                Dim col = New Collection()
                Dim RowList() As DataRow = DirectCast(VisitScaduleGrid.DataSource, DataTable).GetErrors
                For Each r As DataRow In RowList
                    If r.RowError.StartsWith("Cannot insert the value NULL into column") Then
                        r.RowError = My.Resources.CanNotAddNullRows
                    ElseIf r.RowError.StartsWith("The DELETE statement conflicted with the REFERENCE constraint") Then
                        r.RowError = My.Resources.RowIsUsedAndCantDelete
                    End If
                    col.Add(r.RowError)
                Next
                PelvaVel.MyMsg.MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, col, Nothing)
            Else
                PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            End If
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
#End Region
#Region "Autoupdate"
    Private WithEvents AU As New AutoUpdateTable()
    ''' <summary>
    ''' The ByRef argument is swapped for the grid's current table, so AU updates the table the user
    ''' edited, including after the reload in BarButtonItem1_ItemClick.
    ''' </summary>
    Private Sub AU_Beforeupdate(ByRef DT As System.Data.DataTable) Handles AU.Beforeupdate
        DT = VisitScaduleGrid.DataSource
    End Sub

    Private Sub AU_Updating(sender As Object, e As System.Data.SqlClient.SqlRowUpdatingEventArgs) Handles AU.Updating
    End Sub

#End Region

    Public Function DefaultRibbonPage() As DevExpress.XtraBars.Ribbon.RibbonPage Implements IMDIChildWithDefaultRibbonPageWhenMerged.DefaultRibbonPage
        ' The ribbon page caption follows the form caption each time the page is requested.
        VisitScadulePage.Text = Me.Text
        Return VisitScadulePage
    End Function

    Private Sub InsertVisitorToGridBTN_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles InsertVisitorToGridBTN.ItemClick
        Dim startDateText As String = StartDate.EditValue
        Dim endDateText As String = EndDate.EditValue
        LocalSets.MYDate.IsitShamsiDate(startDateText) : LocalSets.MYDate.IsitShamsiDate(endDateText)
        Dim VisitorID As Integer = VisitorCMB.EditValue
        Dim date1 As DateTime = LocalSets.MYDate.CCDate(startDateText)
        Dim date2 As DateTime = LocalSets.MYDate.CCDate(endDateText)
        ' DateDiff counts whole days, and the loop runs inclusively. For example, a start date
        ' three days before the end date gives 3 and adds 4 rows. An end date before the start
        ' date gives a negative count and adds none.
        Dim rowscount As Integer = DateDiff(DateInterval.Day, date1, date2)
        Dim visitdate As String = PersianDateTime.Now.ToString
        Dim DT As DataTable = VisitScaduleGrid.DataSource
        For i As Integer = 0 To rowscount
            ' Each day's text comes from adding i days to the start text, not from date1.
            visitdate = LocalSets.MYDate.AddToDate(startDateText, i)
            Dim newrow As DataRow = DT.NewRow
            newrow("Title") = VisitorID
            ' The day name is derived from the generated date text after converting it back to a
            ' DateTime.
            newrow("WeekDays") = LocalSets.MYDate.DateString(LocalSets.MYDate.CCDate(visitdate), LocalSets.MYDate.DateStringType.DayName)
            newrow("ShamsiDate") = visitdate
            newrow("Comment") = ""
            ' New rows store the visitor ID in Title and start with zone 0 and an empty comment
            ' until edited. They are only written to the database when Save is pressed.
            newrow("Zone") = 0
            DT.Rows.Add(newrow)
        Next
    End Sub

    Private Sub BarButtonItem1_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem1.ItemClick
        ' The statement has no WHERE clause, so it removes every row of VisitScaduleTbl, not just
        ' the rows shown in the grid.
        Using cmd As New PelvaVel.MySqlServer.CustomCommand("delete VisitScaduleTbl", Nothing, CommandType.Text, Nothing, False, False, 0)
            Try
                Select Case PelvaVel.MyMsg.MyMsgBox(My.Resources.DeleteVisitorScaduleMSG, MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton3 Or MsgBoxStyle.Question, "", Me.Text, "")
                    Case MsgBoxResult.No
                    ' Only a Yes answer runs the delete. Afterwards the grid is rebound to a fresh
                    ' load, which drops any unsaved edits.
                    Case MsgBoxResult.Yes
                        cmd.Execute(False)
                        AU.SelectCMd = AU.MakeCommand("[STPListVisitScadule]")
                        VisitScaduleGrid.DataSource = AU.FilledDT
                        AU.AutoUpdate = True
                        AU.ContinueWithError = True
                End Select
            Catch ex As Exception
                PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
            End Try
        End Using

    End Sub
End Class
