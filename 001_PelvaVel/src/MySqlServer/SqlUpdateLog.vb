''' <summary>
''' Shows the outputs of the update scripts that did not run clean: script, kind (ERROR, WARNING or
''' empty) and the output text.
''' </summary>
Public Class SqlUpdateLog
    Inherits Form

    Private ReadOnly Grid As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False,
                                                    .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill,
                                                    .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells}

    Private Sub New()
        Text = "Update log"
        Size = New Drawing.Size(800, 500)
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(Grid)
    End Sub

    ''' <summary>
    ''' Results holds the script results of SQLDataBaseUpdate (ScriptName, ErrorType, Resault).
    ''' </summary>
    Public Shared Sub CustomShow(ByVal Results As Collection)
        Dim DT As New DataTable
        DT.Columns.Add("ScriptName") : DT.Columns.Add("ErrorType") : DT.Columns.Add("Resault")
        For Each R As Object In Results
            DT.Rows.Add(CallByName(R, "ScriptName", CallType.Get), CallByName(R, "ErrorType", CallType.Get), CallByName(R, "Resault", CallType.Get))
        Next
        Using F As New SqlUpdateLog
            F.Grid.DataSource = DT
            F.Grid.DefaultCellStyle.WrapMode = DataGridViewTriState.True
            F.ShowDialog()
        End Using
    End Sub
End Class
