Imports PelvaVel.MyMsg
Imports PelvaVel.MySqlServer

''' <summary>
''' The company's facts printed in the head of the print layouts (their table "Info"): one row
''' a set of facts, the default row being the one printed.
''' </summary>
Public Class PrintInfo
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' One list feeds the SELECT, the INSERT, the UPDATE and the parameter names, so a column added
    ''' here reaches all three. Each name must serve both as a column and as a parameter name.
    ''' </summary>
    Private Const Columns As String = "Title, CompanyName, Manager, Address, Tel, EconomicCode, NationalId, PostalCode, Comment"
    ''' <summary>
    ''' Bound to Table, so grid edits change the row states that SaveBtn_Click walks.
    ''' </summary>
    Friend InfoGrid As New DataGridView With {.Dock = DockStyle.Fill}
    Friend WithEvents DefaultBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = My.Resources.SetDefaultPrintInfo, .Width = 160}
    Friend WithEvents SaveBtn As New DevExpress.XtraEditors.SimpleButton With {.Text = "Save"}
    Private Table As DataTable

    Public Sub New()
        Dim Bar As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36}
        Bar.Controls.AddRange(New Control() {SaveBtn, DefaultBtn})
        Controls.Add(InfoGrid)
        Controls.Add(Bar)
        Text = "Print info"
        Size = New Size(760, 360)
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Public Shared Sub CustomShow()
        Using Frm As New PrintInfo
            Frm.FillTable()
            Frm.ShowDialog()
        End Using
    End Sub

    Private Sub FillTable()
        ' ID and IsDefault are read but are not in Columns, so Insert and Update never write them.
        Using Cmd As New CustomCommand("Select ID, " & Columns & ", IsDefault from PrintInfoTBL order by ID", Nothing, CommandType.Text)
            Table = Cmd.Fill
        End Using
        InfoGrid.DataSource = Table
        InfoGrid.Columns("ID").Visible = False
        ' IsDefault is changed only through DefaultBtn.
        InfoGrid.Columns("IsDefault").ReadOnly = True
    End Sub

    Private Sub SaveBtn_Click(sender As Object, e As EventArgs) Handles SaveBtn.Click
        Try
            ' Commits a cell still being edited so its row state is up to date.
            InfoGrid.EndEdit()
            ' Example: "Title, CompanyName" splits and trims to "Title" and "CompanyName", giving
            ' parameters @Title and @CompanyName.
            Dim Names() As String = Columns.Split(","c).Select(Function(c) c.Trim).ToArray
            For Each Row As DataRow In Table.Rows
                Dim Sql As String
                Select Case Row.RowState
                    Case DataRowState.Added
                        Sql = "Insert into PrintInfoTBL (" & Columns & ") values (" & String.Join(", ", Names.Select(Function(n) "@" & n)) & ")"
                    Case DataRowState.Modified
                        Sql = "Update PrintInfoTBL set " & String.Join(", ", Names.Select(Function(n) n & "=@" & n)) & " where ID=@ID"
                    Case DataRowState.Deleted
                        Sql = "Delete PrintInfoTBL where ID=@ID"
                    Case Else
                        Continue For
                End Select
                Using Cmd As New CustomCommand(Sql, Nothing, CommandType.Text)
                    Dim Values As New List(Of Object)
                    If Row.RowState = DataRowState.Deleted Then
                        ' A deleted row's current values cannot be read, so its original ID is
                        ' used.
                        Values.AddRange({"@ID", Row("ID", DataRowVersion.Original)})
                    Else
                        For Each n As String In Names
                            ' A null Title is passed as an empty string; every other column goes
                            ' as it stands.
                            Values.AddRange({"@" & n, If(n = "Title", PelvaVel.myTools.DataTools.NullFilter(Row(n), ""), Row(n))})
                        Next
                        ' Only an update needs @ID; an insert lets the table give the ID.
                        If Row.RowState = DataRowState.Modified Then Values.AddRange({"@ID", Row("ID")})
                    End If
                    ' The list holds name and value pairs in turn, passed in one call.
                    Cmd.Parameters(Values.ToArray)
                    Cmd.Execute(False)
                End Using
            Next
            ' Rows saved before a failure stay written, and the table is not reloaded then. After
            ' a full save the reload resets the row states, so a second save repeats nothing.
            Cache.Clear()
            FillTable()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub DefaultBtn_Click(sender As Object, e As EventArgs) Handles DefaultBtn.Click
        ' Nothing happens without a current row or on a new row not yet saved, which has no ID.
        If InfoGrid.CurrentRow Is Nothing OrElse IsDBNull(InfoGrid.CurrentRow.Cells("ID").Value) OrElse InfoGrid.CurrentRow.Cells("ID").Value Is Nothing Then Exit Sub
        Try
            ' One statement updates every row, setting IsDefault from the comparison with the
            ' chosen ID. The chosen row is marked and every other row is cleared.
            Using Cmd As New CustomCommand("Update PrintInfoTBL set IsDefault = (ID = @ID)", Nothing, CommandType.Text)
                Cmd.Parameters("@ID", InfoGrid.CurrentRow.Cells("ID").Value)
                Cmd.Execute(False)
            End Using
            Cache.Clear()
            FillTable()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
End Class
