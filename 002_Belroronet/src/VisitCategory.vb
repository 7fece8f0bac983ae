Imports PelvaVel.MySqlServer

''' <summary>
''' The categories a visitor's visit can be given (table VisitsCategory: CategoryId, Title,
''' VisitType), edited in a grid. OK writes the changes and closes with DialogResult.OK, after which
''' the caller sends the categories to the visitors' service.
''' </summary>
Public Class VisitCategory
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Filled once in the constructor and bound to the grid, so grid edits change it directly and
    ''' the RowState of each of its rows decides what OK writes.
    ''' </summary>
    Private Table As DataTable
    Private ReadOnly CategoryGrid As New DataGridView With {.Dock = DockStyle.Fill}
    Private WithEvents OkBTN As New Button With {.Text = "OK", .Dock = DockStyle.Bottom}

    Public Sub New()
        Text = "Visit categories"
        Size = New Size(480, 360)
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(CategoryGrid)
        Controls.Add(OkBTN)
        ' Without a table from DataProvider an empty DataTable is used, so the grid still binds
        ' and OK's loop finds no rows.
        Table = If(DataProvider.VisitCategory_GetAll(), New DataTable)
        CategoryGrid.DataSource = Table
        ' Checked first because an empty table has no such column; ids are not typed by hand,
        ' since UPDATE and DELETE look rows up by them.
        If Table.Columns.Contains("CategoryId") Then CategoryGrid.Columns("CategoryId").ReadOnly = True
    End Sub

    Private Sub OkBTN_Click(sender As Object, e As EventArgs) Handles OkBTN.Click
        Try
            ' Commits the cell still being edited, so its value reaches the row before RowState is
            ' read.
            CategoryGrid.EndEdit()
            For Each r As DataRow In Table.Rows
                Select Case r.RowState
                    Case DataRowState.Added
                        Using cmd As New CustomCommand("INSERT INTO VisitsCategory (Title, VisitType) VALUES (@Title, @VisitType)", Nothing, CommandType.Text)
                            cmd.Parameters("@Title", r!Title, "@VisitType", r!VisitType)
                            cmd.Execute(False)
                        End Using
                    Case DataRowState.Modified
                        Using cmd As New CustomCommand("UPDATE VisitsCategory SET Title=@Title, VisitType=@VisitType WHERE CategoryId=@CategoryId", Nothing, CommandType.Text)
                            cmd.Parameters("@Title", r!Title, "@VisitType", r!VisitType, "@CategoryId", r!CategoryId)
                            cmd.Execute(False)
                        End Using
                    Case DataRowState.Deleted
                        Using cmd As New CustomCommand("DELETE FROM VisitsCategory WHERE CategoryId=@CategoryId", Nothing, CommandType.Text)
                            ' A deleted row stays in Table.Rows until changes are accepted, but
                            ' its current values can no longer be read, so the key is taken from
                            ' the Original version.
                            cmd.Parameters("@CategoryId", r("CategoryId", DataRowVersion.Original))
                            cmd.Execute(False)
                        End Using
                End Select
            Next
            DialogResult = DialogResult.OK
            Close()
        Catch ex As Exception
            ' After an error the form stays open and DialogResult is not set to OK.
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub
End Class
