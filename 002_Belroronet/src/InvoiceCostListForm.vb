' A modal dialog for editing the invoice cost list in a grid. On load, an AutoUpdateTable fills a
' DataTable from the STPListInvoiceCosts procedure and the grid is bound to it. The Delete key
' removes rows, and edits stay in the table until the Edit button calls AU.Save. Before updating,
' AU takes its table from the grid through the Beforeupdate handler. If rows come back with
' errors, they are reported and the form stays open; otherwise it closes.
Imports System.Data.SqlClient
Imports PelvaVel.MyMsg
Public Class InvoiceCostListForm
    Dim WithEvents AU As New AutoUpdateTable
    Private Sub InvoiceCostListForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try

            CustomizeGridApearence(GridControl1)

            Dim DT As New DataTable
            AU.SelectCMd = AU.MakeCommand("STPListInvoiceCosts", Nothing)
            DT = AU.FilledDT
            AU.AutoUpdate = True
            ' New rows added in the grid start with sign 1 and CostPersent 0.
            DT.Columns("sign").DefaultValue = 1
            DT.Columns("CostPersent").DefaultValue = 0
            GridControl1.DataSource = DT

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Opens a fresh instance modally and disposes it when the dialog returns.
    ''' </summary>
    Public Sub customshow()
        Dim F As New InvoiceCostListForm
        F.ShowDialog()
        F.Dispose()
    End Sub

    Private Sub MainGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles GridView1.KeyUp
        If e.KeyCode = Keys.Delete Then
            Try
                GridView1.DeleteRow(GridView1.FocusedRowHandle)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub EditBtn_Click(sender As Object, e As EventArgs) Handles EditBtn.Click
        Try
            ' Commits the cell being edited and the focused row into the DataTable first, so the
            ' last change is included in the save.
            GridView1.CloseEditor()
            GridView1.UpdateCurrentRow()
            AU.Save()
            ' Row errors left after the save are collected. Known SQL Server foreign-key and
            ' NULL-insert messages are replaced with resource text, and the dialog stays open so
            ' the user can correct the rows.
            If DirectCast(GridControl1.DataSource, DataTable).HasErrors Then
                Dim Errs = New Collection
                Dim RowsErr = DirectCast(GridControl1.DataSource, DataTable).GetErrors
                For Each RO In RowsErr
                    If RO.RowError.StartsWith("The DELETE statement conflicted with the REFERENCE constraint") Then RO.RowError = My.Resources.RowIsUsedAndCantDelete Else If RO.RowError.StartsWith("Cannot insert the value NULL into column") Then RO.RowError = My.Resources.CanNotAddNullRows
                    Errs.Add(RO.RowError)
                Next
                MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, Errs, Nothing)
            Else
                Close()
            End If

        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub ReturnBtn_Click(sender As Object, e As EventArgs) Handles ReturnBtn.Click
        Close()
    End Sub


    ''' <summary>
    ''' The ByRef parameter lets this handler give AU the table currently bound to the grid.
    ''' </summary>
    Private Sub AU_Beforeupdate(ByRef DT As DataTable) Handles AU.Beforeupdate
        DT = GridControl1.DataSource
    End Sub


    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Shift+Enter works as a shortcut for the Edit button: Asc of the pressed character is
        ' compared with Keys.Enter (13, carriage return).
        If Asc(e.KeyChar) = Keys.Enter And My.Computer.Keyboard.ShiftKeyDown Then InvokeOnClick(EditBtn, New EventArgs)
    End Sub
End Class
