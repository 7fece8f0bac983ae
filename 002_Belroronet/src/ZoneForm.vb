' Shows zones from the STPListZone procedure in an editable grid and saves changes through an
' AutoUpdateTable when OK is pressed. The grid is bound to the table the updater fills. Its
' Beforeupdate handler passes that same table back for saving. Row errors left after a save are
' reworded and shown, and the dialog stays open.
Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports PelvaVel

Public Class ZoneForm
    Private WithEvents AU As New AutoUpdateTable

    Private Sub ZoneForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetZoneList()
    End Sub

    ''' <summary>
    ''' The select command must be set before FilledDT is read, because the grid binds to the table
    ''' it returns.
    ''' </summary>
    Private Sub SetZoneList()
        AU.SelectCMd = AU.MakeCommand("[STPListZone]")
        ZoneGrid.DataSource = AU.FilledDT
        AU.AutoUpdate = True
        AU.ContinueWithError = True
    End Sub

    Private Sub MainGrid_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridView.KeyUp
        If e.KeyCode = Keys.Delete Then
            Try
                ' The sender is used late-bound as the grid view, and a failed delete is silently
                ' ignored.
                sender.DeleteRow(sender.FocusedRowHandle)
            Catch ex As Exception

            End Try
        End If
    End Sub

    Public Shared Sub CustomShow()
        Try
            Using CheckT As New ZoneForm
                CheckT.ShowDialog()
            End Using
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub CancelBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
        Me.Close()
    End Sub

    Private Sub OkBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkBtn.Click
        Try
            ' Pending cell edits are committed first so that Save sees them.
            GridView.CloseEditor()
            GridView.UpdateCurrentRow()

            AU.Save()

            If CType(ZoneGrid.DataSource, DataTable).HasErrors Then
                Dim errs As New Collection
                For Each Dr As DataRow In CType(ZoneGrid.DataSource, DataTable).GetErrors
                    ' Known SQL Server messages for null inserts and reference conflicts are
                    ' replaced with resource text; other messages are shown as returned.
                    If Dr.RowError.StartsWith("Cannot insert the value NULL into column") Then
                        Dr.RowError = My.Resources.CanNotAddNullRows
                    ElseIf Dr.RowError.StartsWith("The DELETE statement conflicted with the REFERENCE constraint") Then
                        Dr.RowError = My.Resources.RowIsUsedAndCantDelete
                    End If
                    errs.Add(Dr.RowError)
                Next
                MyMsg.MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, errs, Nothing)
            Else
                Me.Close()
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub AU_Beforeupdate(ByRef DT As System.Data.DataTable) Handles AU.Beforeupdate
        ' The ByRef parameter lets this handler give the updater the grid's current table.
        DT = CType(ZoneGrid.DataSource, DataTable)
    End Sub

    Private Sub AU_Updating(sender As System.Object, e As System.Data.SqlClient.SqlRowUpdatingEventArgs) Handles AU.Updating

    End Sub
End Class
