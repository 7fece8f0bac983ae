Imports DevExpress.XtraEditors

''' <summary>
''' The group lists of goods, persons or costs, one tab a list, edited in place and saved
''' together, as ZoneForm edits zones.
''' </summary>
Public Class GroupsForm
    Inherits XtraForm

    ''' <summary>
    ''' Pairs each list's AutoUpdateTable with the grid that shows it, in the order of ListStps.
    ''' OkBtn_Click walks these pairs to save each list and read back its row errors.
    ''' </summary>
    Private ReadOnly Lists As New List(Of KeyValuePair(Of AutoUpdateTable, DevExpress.XtraGrid.GridControl))
    Private ReadOnly Tabs As New TabControl With {.Dock = DockStyle.Fill}

    ''' <summary>
    ''' Protected, so the form is built through ShowLists. Each stored procedure name gives one tab,
    ''' and the same StpParams go to every list; Nothing becomes an empty parameter array.
    ''' </summary>
    Protected Sub New(ByVal Title As String, ByVal ListStps As String(), Optional ByVal StpParams As SqlClient.SqlParameter() = Nothing)
        Text = Title
        StartPosition = FormStartPosition.CenterParent
        RightToLeft = RightToLeft.Yes
        Size = New Size(520, 420)
        ' Tabs are numbered from 1, so "Person groups" gives the tabs "Person groups 1" and
        ' "Person groups 2".
        Dim No As Integer = 0
        For Each Stp As String In ListStps
            No += 1
            Dim AU As New AutoUpdateTable
            ' The procedure name is wrapped in brackets before being passed to MakeCommand.
            AU.SelectCMd = AU.MakeCommand("[" & Stp & "]", If(StpParams, New SqlClient.SqlParameter() {}))
            Dim Grid As New DevExpress.XtraGrid.GridControl With {.Dock = DockStyle.Fill}
            Dim View As New DevExpress.XtraGrid.Views.Grid.GridView
            Grid.MainView = View
            ' The new-item row at the bottom is where the user adds groups.
            View.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
            AddHandler View.KeyUp, AddressOf View_KeyUp
            Grid.DataSource = AU.FilledDT
            ' AU is handed the very DataTable the grid is bound to, so the rows edited in the grid
            ' are the rows it works on.
            AU.SetDatatable(CType(Grid.DataSource, DataTable))
            AU.AutoUpdate = True
            AU.ContinueWithError = True
            Lists.Add(New KeyValuePair(Of AutoUpdateTable, DevExpress.XtraGrid.GridControl)(AU, Grid))
            Dim Page As New TabPage(Title & " " & No)
            Page.Controls.Add(Grid)
            Tabs.TabPages.Add(Page)
        Next
        Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36}
        Dim OkBtn As New SimpleButton With {.Text = "OK"}
        Dim CancelBtn As New SimpleButton With {.Text = "Cancel", .DialogResult = DialogResult.Cancel}
        AddHandler OkBtn.Click, AddressOf OkBtn_Click
        Buttons.Controls.Add(OkBtn)
        Buttons.Controls.Add(CancelBtn)
        CancelButton = CancelBtn
        ' Tabs is added before the bottom-docked Buttons. WinForms docks the later control first,
        ' so the tabs fill the space left above the buttons.
        Controls.Add(Tabs)
        Controls.Add(Buttons)
    End Sub

    ''' <summary>
    ''' sender is late-bound to the view's DeleteRow. Any error, such as having no focused row, is
    ''' swallowed.
    ''' </summary>
    Private Sub View_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Delete Then
            Try
                sender.DeleteRow(sender.FocusedRowHandle)
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Saves every list; rows the server refused are listed and the window stays open.
    ''' </summary>
    Private Sub OkBtn_Click(ByVal sender As Object, ByVal e As EventArgs)
        ' Every list is saved even when an earlier list has errors. The errors from all lists are
        ' gathered into one message, and the form closes only when there are none.
        Try
            Dim errs As New Collection
            For Each L In Lists
                Dim View = CType(L.Value.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
                ' These two calls push the cell being edited and the focused row into the
                ' DataTable before Save. Without them, the last typed value would be left out.
                View.CloseEditor()
                View.UpdateCurrentRow()
                L.Key.Save()
                For Each Dr As DataRow In CType(L.Value.DataSource, DataTable).GetErrors
                    ' The two known SQL Server messages are swapped for resource text, and any
                    ' other RowError is listed as it came. For example, a new row saved with a
                    ' required column empty yields "Cannot insert the value NULL into column …"
                    ' and is shown as CanNotAddNullRows.
                    If Dr.RowError.StartsWith("Cannot insert the value NULL into column") Then
                        Dr.RowError = My.Resources.CanNotAddNullRows
                    ElseIf Dr.RowError.StartsWith("The DELETE statement conflicted with the REFERENCE constraint") Then
                        Dr.RowError = My.Resources.RowIsUsedAndCantDelete
                    End If
                    errs.Add(Dr.RowError)
                Next
            Next
            If errs.Count > 0 Then
                MyMsg.MyInfoBox(My.Resources.ErrorMsgDuringUpdateTable, errs, Nothing)
            Else
                Close()
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Shows the form modally, and Using disposes it once it closes. Any error in building or
    ''' showing it goes to the error box.
    ''' </summary>
    Private Shared Sub ShowLists(ByVal Title As String, ByVal ParamArray ListStps As String())
        Try
            Using F As New GroupsForm(Title, ListStps, Nothing)
                F.ShowDialog()
            End Using
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Public Shared Sub KalaGroupCustomShow()
        ' Three procedures give three tabs, "Goods groups 1" to "Goods groups 3".
        ShowLists("Goods groups", "STPListGoodGroup1", "STPListGoodGroup2", "STPListStockGroup3")
    End Sub

    Public Shared Sub PersonGroupCustomShow()
        ShowLists("Person groups", "STPListPersonGroup1", "STPListPersonGroup2")
    End Sub

    Public Shared Sub CostGroupCustomShow()
        ShowLists("Cost groups", "StpListCostGroup1", "StpListCostGroup2")
    End Sub
End Class
