' Edits the partner list in a modal grid. On load, the table returned by the STPListPartners
' stored procedure is bound to the grid through AU. OK commits the pending cell edit, checks that
' the StockPer values total exactly 1, saves through AU, and then either closes or lists the rows
' whose update failed. CustomShow fills the person lookup before showing the dialog, and
' AU_Beforeupdate hands the grid's table to AU for saving.
Imports System.Data.SqlClient
Imports PelvaVel.myTools.DataTools
Imports DevExpress.XtraEditors
Imports PelvaVel.MyMsg
Imports System.Reflection

Public Class PartnersFrm

    Private WithEvents AU As New AutoUpdateTable

    Private Sub PartnersFrm_Load(sender As Object, e As EventArgs) Handles Me.Load

        SetPartnesList()

    End Sub

    Private Sub SetPartnesList()

        AU.SelectCMd = AU.MakeCommand("[STPListPartners]")
        PartnersGrid.DataSource = AU.FilledDT
        AU.AutoUpdate = True
        AU.ContinueWithError = True

    End Sub

    Private Sub SetPersonCMB()

        Dim DTAccUser As DataTable = AccountCls.AccountsList(AccountCls.CSTAcountCode0.Person, 0)
        Me.PersonLookUpCMB.DataSource = DTAccUser
        Me.PersonLookUpCMB.ValueMember = "AccountSysCode"
        Me.PersonLookUpCMB.DisplayMember = "Title"

    End Sub

    Private Sub MainGrid_KeyUp(sender As Object, e As KeyEventArgs) Handles PartnersView.KeyUp


        If e.KeyCode = Keys.Delete Then
            Try
                ' sender is used late-bound as the grid view, and a failed delete is silently
                ' ignored.
                sender.DeleteRow(sender.FocusedRowHandle)
            Catch ex As Exception
            End Try
        End If

    End Sub

    Public Shared Sub CustomShow()

        Try

            Using Frm As New PartnersFrm
                Frm.SetPersonCMB()

                Frm.ShowDialog()
            End Using

        Catch ex As Exception

            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod))

        End Try

    End Sub

    Private Sub CancelBtn_Click(sender As Object, e As EventArgs) Handles CancelBtn.Click

        Me.Close()

    End Sub

    Private Function TotalPer() As Decimal

        TotalPer = 0
        ' Rows are read from the table behind the view, so filtered-out rows still count toward
        ' the total.
        For Each Row As DataRow In DirectCast(PartnersView.DataSource, DataView).Table.Rows
            Try
                ' Reading a deleted row throws, and the empty Catch skips it, so deleted rows add
                ' nothing.
                TotalPer += NullFilter(Row.Item("StockPer"), 0)
            Catch ex As Exception
            End Try
        Next


    End Function

    Private Function IsValid() As Boolean

        Try
            ' The check is exact Decimal equality. For example, 0.6 + 0.4 = 1 passes, while 0.6 +
            ' 0.5 = 1.1 or 0.6 + 0.3 = 0.9 is rejected.
            If TotalPer() <> 1 Then
                MyErrorMsgBox(My.Resources.PartnersPerMore100Err)
                Return False
            End If
            Return True
        Catch ex As Exception
            ' Any exception rejects the save without showing a message.
            Return False
        End Try

    End Function

    Private Sub OkBtn_Click(sender As Object, e As EventArgs) Handles OkBtn.Click

        Try
            ' Pushes the value still in the cell editor into the row, so TotalPer and the save see
            ' it.
            PartnersView.CloseEditor()
            PartnersView.UpdateCurrentRow()

            If IsValid() Then
                AU.Save()
            Else
                Exit Sub
            End If

            ' The form stays open when rows carry errors, so the user can correct them.
            If DirectCast(PartnersView.DataSource, DataView).Table.HasErrors Then
                Dim col As New Collection
                For Each i In DirectCast(PartnersView.DataSource, DataView).Table.GetErrors
                    ' Known SQL Server messages are replaced with resource text, and other errors
                    ' are shown unchanged.
                    If i.RowError.StartsWith("Cannot insert the value NULL into column") Then
                        i.RowError = My.Resources.CanNotAddNullRows
                    ElseIf i.RowError.StartsWith("The DELETE statement conflicted with the REFERENCE constraint") Then
                        i.RowError = My.Resources.RowIsUsedAndCantDelete
                    End If
                    col.Add(i.RowError)
                Next

                MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, col)
            Else
                Me.Close()

            End If

        Catch ex As Exception

            MyErrorMsgBox(ex, , , PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod))

        End Try

    End Sub

    Private Sub AU_Beforeupdate(ByRef DT As DataTable) Handles AU.Beforeupdate

        ' DT is ByRef, so AU saves the table bound to the grid.
        DT = PartnersGrid.DataSource

    End Sub

    Private Sub AU_Updating(sender As Object, e As System.Data.SqlClient.SqlRowUpdatingEventArgs) Handles AU.Updating

    End Sub

End Class
