' A modal dialog that lists the saved filters of one grid layout and lets the user apply, save,
' rename, delete, export and import them. CustomShow is the only way in: it copies the layout id,
' the layout manager and its grid view into the form's fields, then fills the list and shows the
' dialog. Every handler relies on those fields. Each handler that changes the stored filters then
' calls FillList, which rebuilds the items from a new GridFilter. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel
Imports BelroroSetting

Friend Class FiltersManagerForm
    Private LayOutId As Integer
    Private GridView As GridView
    Private GL As GridLayoutManagerCTRL
    ''' <summary>
    ''' The fields must be set before FillList runs, because FillList reads GL. Any failure during
    ''' setup or while the dialog is open is reported through MyErrorMsgBox. The Using block
    ''' disposes the form once the dialog closes.
    ''' </summary>
    Public Shared Sub CustomShow(_GL As GridLayoutManagerCTRL)
        Using GLG As New FiltersManagerForm
            Try
                GLG.LayOutId = _GL.GridInfoObject.Id
                GLG.GL = _GL
                GLG.GridView = _GL.GridView
                GLG.FillList()
                GLG.ShowDialog()
            Catch ex As Exception
                ex.MyErrorMsgBox("", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
            End Try
        End Using
    End Sub
    Private Sub FillList()
        FilterList.Items.Clear()
        ' Each item keeps its GridFilter.Filter in Tag, and the button handlers cast it back from
        ' there. Every item goes into the first group, so the list needs at least one group
        ' defined.
        Dim fl As New GridFilter(GL, True)

        For Each f As GridFilter.Filter In fl.Filters
            Dim fi As New ListViewItem
            fi.Group = FilterList.Groups(0)
            fi.Text = f.Title
            fi.Tag = f
            FilterList.Items.Add(fi)
        Next
    End Sub

    Private Sub DeleteBtn_Click(sender As Object, e As EventArgs) Handles DeleteBtn.Click
        Try
            ' Only the first selected item is acted on.
            If FilterList.SelectedItems.Count = 0 Then Exit Sub
            Dim fi As GridFilter.Filter = FilterList.SelectedItems(0).Tag
            ' DefaultButton2 makes No the default answer, so pressing Enter does not delete the
            ' filter.
            If MyMsg.MyMsgBox(String.Format(My.Resources.FilterDeleteWarningMsg, fi.Title),
                              MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "", Nothing, "") =
                    MsgBoxResult.Yes Then
                GridFilter.DeleteFilter(fi.FilterID)
                FillList()
            End If
        Catch ex As Exception
            ex.MyErrorMsgBox("", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub ExportBtn_Click(sender As Object, e As EventArgs) Handles ExportBtn.Click
        Try
            If FilterList.SelectedItems.Count > 0 Then
                Dim fi As GridFilter.Filter = FilterList.SelectedItems(0).Tag
                SaveFileDialog1.FileName = fi.Title
                ' In the format string "\F000" the backslash makes F a literal character, and 000
                ' pads the id to three digits. For example, layout id 7 gives the extension F007,
                ' and id 1234 gives F1234.
                SaveFileDialog1.Filter = "Filter file (*." & Format(LayOutId, "\F000") & ")|*." &
                                         Format(LayOutId, "\F000") &
                                         "|Filter file (*.txt)|*.txt|All files (*.*)|*.*"
                SaveFileDialog1.OverwritePrompt = True
                SaveFileDialog1.DefaultExt = Format(LayOutId, "\F000")
                SaveFileDialog1.Title = Text
                Dim Result As DialogResult = SaveFileDialog1.ShowDialog(Me)
                If Result = DialogResult.OK Then
                    GridFilter.ExportFilterToFile(fi, SaveFileDialog1.FileName)
                End If
            End If
        Catch ex As Exception
            ex.MyErrorMsgBox("", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub ImportBtn_Click(sender As Object, e As EventArgs) Handles ImportBtn.Click
        Try
            ' The backup/restore dialog opens in filter mode for this layout. When it returns OK,
            ' its path and name boxes feed the import, and the list is refreshed afterwards.
            Using LBackup As New LayoutBackupRestoreForm(LayoutBackupRestoreForm.LayoutKind.Filter, LayOutId)
            If LBackup.ShowDialog = DialogResult.OK Then
                PackageUpdatesform.GridLayout.ImportFilterToFile(LayOutId, LBackup.PathBox.Text, LBackup.NameBox.Text, False)
                FillList()
            End If
            End Using
        Catch ex As Exception
            ex.MyErrorMsgBox("", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub SaveCurrentLayout_Click(sender As Object, e As EventArgs) Handles SaveCurrentFilter.Click
        With GridView
            ' An empty active filter leaves nothing to save, so the user is warned before being
            ' asked for a name.
            If .ActiveFilter.IsEmpty Then
                MyMsg.MyMsgBox(My.Resources.FilterNotAvailbaleWarning, MsgBoxStyle.OkOnly, "", Nothing, "")
                Exit Sub
            End If
            Dim Columns(-1) As String
            Dim Filters(-1) As String
            Dim FilterName As String = MyInput.MyInputBox(My.Resources.FilterNameRequestMsg, "", Nothing, Nothing, Nothing)
            ' When the input box returns Nothing, the handler ends without saving anything.
            If FilterName Is Nothing Then Exit Sub
            Try
                For Each GridColumn As DevExpress.XtraGrid.Columns.GridColumn In .Columns
                    If GridColumn.FilterInfo.FilterString <> "" Then
                        Dim Filter As String = GridColumn.FilterInfo.FilterString
                        Dim FilterDisplayText As String = GridColumn.FilterInfo.DisplayText
                        ' If the filter string contains the text of AppVar.TodayDate, that text is
                        ' replaced with the $TODAY$$ token before the filter is stored.
                        If Filter.Contains(AppVar.TodayDate) Then
                            Filter = Filter.Replace(AppVar.TodayDate, "$TODAY$$")
                            FilterDisplayText = FilterDisplayText.Replace(AppVar.TodayDate, "$TODAY$$")
                        End If
                        ' Both arrays grow by one for each column that has a filter, so Columns(i)
                        ' always pairs with Filters(i). For example, two filtered columns give two
                        ' arrays of two elements each. Columns with an empty filter string are
                        ' skipped.
                        ReDim Preserve Columns(Columns.Length)
                        ReDim Preserve Filters(Filters.Length)
                        Columns(Columns.Length - 1) = GridColumn.FieldName
                        Filters(Filters.Length - 1) = Filter

                    End If
                Next
                GL.GF.CreateFilter(FilterName, Columns, Filters)
                FillList()
            Catch ex As Exception
                ex.MyErrorMsgBox("", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
            End Try
        End With
    End Sub

    Private Sub SelectBtn_Click(sender As Object, e As EventArgs) Handles SelectBtn.Click
        Try
            If FilterList.SelectedItems.Count = 0 Then Exit Sub
            ' The filter is applied through the layout manager's GF, not directly on the grid
            ' view.
            GL.GF.ApplyFilter(CType(FilterList.SelectedItems(0).Tag, GridFilter.Filter))
        Catch ex As Exception
            ex.MyErrorMsgBox("", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub RenameBtn_Click(sender As Object, e As EventArgs) Handles RenameBtn.Click
        Try
            If FilterList.SelectedItems.Count = 0 Then Exit Sub
            Dim FName As String = MyInput.MyInputBox(My.Resources.FilterNameRequestMsg, Nothing, Nothing, Nothing, Nothing)
            If FName Is Nothing Then Exit Sub
            ' The Tag is read late-bound here, unlike the typed casts used in the other handlers.
            GridFilter.RenameFilter(FilterList.SelectedItems(0).Tag.filterid, FName)
            FillList()
        Catch ex As Exception
            ex.MyErrorMsgBox("", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub FilterList_DoubleClick(sender As Object, e As EventArgs) Handles FilterList.DoubleClick
        ' A double-click reuses the apply handler, including its check that an item is selected.
        SelectBtn_Click(Nothing, Nothing)
    End Sub
End Class
