' Edits a caller's GridView in place through bound checkboxes, column and group summary lists, and
' property grids that show whatever is selected. The view given to the constructor is kept in MGV;
' Load binds the checkboxes to it, fills both lists and shows the view itself in GridPropertyGrid.
' Selecting list entries pushes them into the column or summary property grid. The buttons copy a
' fixed subset of options between the current view or column and templates kept in the shared
' GridColection under a name the user types. Views and columns share that one collection, so a
' name looked up for a column must belong to a column template.
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Columns
Imports System.Reflection
Imports PelvaVel

Partial Friend Class GridSettingForm
    Private Sub ReturnBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Close()
    End Sub

	''' <summary>
	''' Keeps a reference to the caller's view rather than a copy, so every change made on this form
	''' shows up in that grid at once.
	''' </summary>
	Public Sub New(ByVal GV As GridView)
        ' This call is required by the designer.
        Call InitializeComponent()
		' Add any initialization after the InitializeComponent() call.
		MGV = GV
	End Sub

    ''' <summary>
    ''' Shared, so saved templates outlive this form and are seen by every instance of it. Keys of a
    ''' VB Collection are case-insensitive strings. Adding an existing key or reading a missing one
    ''' throws, and the button handlers catch and report that.
    ''' </summary>
    Public Shared GridColection As New Collection()
    ''' <summary>
    ''' The new instance is replaced by the constructor argument; all bindings, lists and copy
    ''' buttons work on whatever this field holds when Load runs.
    ''' </summary>
    Dim MGV As New GridView()

    Private Sub GridSettingForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With OnPropertyChanged, ticking a checkbox writes the option into the view immediately,
        ' so there is no separate apply step.
        AutoColumnWidthChk.DataBindings.Add("Checked", MGV.OptionsView, "ColumnAutoWidth", True, DataSourceUpdateMode.OnPropertyChanged)
        AutoRowHeightChk.DataBindings.Add("Checked", MGV.OptionsView, "RowAutoHeight", True, DataSourceUpdateMode.OnPropertyChanged)
        AllowRowSizingChk.DataBindings.Add("Checked", MGV.OptionsCustomization, "AllowRowSizing", True, DataSourceUpdateMode.OnPropertyChanged)
        AllowColumnSizingChk.DataBindings.Add("Checked", MGV.OptionsCustomization, "AllowColumnResizing", True, DataSourceUpdateMode.OnPropertyChanged)

        FillColumnsList()
        FillSummaryList()
        ' The copy and print buttons read the view back from this property grid's SelectedObject
        ' rather than from MGV.
        GridPropertyGrid.SelectedObject = MGV
    End Sub

    Private Sub FillColumnsList()
        ColumnsList.Items.Clear()
        ' Items are the GridColumn objects themselves; DisplayMember only controls the text shown,
        ' so later handlers can cast SelectedItem straight back to a column.
        ColumnsList.DisplayMember = "Caption"
        For Each col As GridColumn In MGV.Columns
            ' Columns hidden from the customization form are left out, so they can't be removed or
            ' edited from this list.
            If col.OptionsColumn.ShowInCustomizationForm Then ColumnsList.Items.Add(col)
        Next
    End Sub

    Private Sub FillSummaryList()
        SummaryList.Items.Clear()
        ' Lists only group summaries, not column footer summaries; an item with an empty FieldName
        ' shows as a blank entry.
        SummaryList.DisplayMember = "FieldName"
        For Each col As GridSummaryItem In MGV.GroupSummary
            SummaryList.Items.Add(col)
        Next
    End Sub

    Private Sub ColumnsList_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ColumnsList.KeyUp
        ' Ctrl+Delete removes the selected column from the view first and only then from the list,
        ' so a failed view removal leaves the list unchanged.
        If e.Control And e.KeyCode = Keys.Delete Then
            Try
                MGV.Columns.Remove(ColumnsList.SelectedItem)
                ColumnsList.Items.Remove(ColumnsList.SelectedItem)
            Catch ex As Exception
                ' Errors are shown to the user with a message built from the exception and the
                ' current method.
                MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
            End Try
        End If
    End Sub

    Private Sub SummaryList_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles SummaryList.KeyUp
        Try

            If e.Control And e.KeyCode = Keys.Delete Then
                ' The list is rebuilt rather than edited in place, so it always mirrors the
                ' current GroupSummary contents and order.
                MGV.GroupSummary.Remove(SummaryList.SelectedItem)
                FillSummaryList()
            End If

            If e.Control And e.KeyCode = Keys.Insert Then
                ' Ctrl+Insert adds a Sum item with an empty field name and no column; its field
                ' and other settings are then set by selecting it and editing it in
                ' SummaryPropertyGrid.
                MGV.GroupSummary.Add(DevExpress.Data.SummaryItemType.Sum, "", Nothing, "")
                FillSummaryList()
            End If

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub ColumnsList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ColumnsList.SelectedIndexChanged
        ' With several columns selected, they are copied into a typed array so the property grid
        ' edits the properties they share all at once. For example, three selected columns give an
        ' array with indices 0 to 2, since a VB array bound is the last index.
        If ColumnsList.SelectedItems.Count > 1 Then
            Dim col(ColumnsList.SelectedItems.Count - 1) As GridColumn
            For c As Integer = 0 To ColumnsList.SelectedItems.Count - 1
                col(c) = ColumnsList.SelectedItems(c)
            Next
            CollPropertyGrid.SelectedObjects = col
        Else
            ' With nothing selected, the property grid keeps showing the previous object.
            If ColumnsList.SelectedItem Is Nothing Then Exit Sub
            CollPropertyGrid.SelectedObject = ColumnsList.SelectedItem
        End If
    End Sub

    Private Sub SummaryList_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SummaryList.SelectedIndexChanged
        ' Same multi-selection handling as for columns, applied to group summary items.
        If SummaryList.SelectedItems.Count > 1 Then
            Dim col(SummaryList.SelectedItems.Count - 1) As GridSummaryItem
            For c As Integer = 0 To SummaryList.SelectedItems.Count - 1
                col(c) = SummaryList.SelectedItems(c)
            Next
            SummaryPropertyGrid.SelectedObjects = col
        Else
            If SummaryList.SelectedItem Is Nothing Then Exit Sub
            SummaryPropertyGrid.SelectedObject = SummaryList.SelectedItem
        End If
    End Sub

    Private Sub SimpleButton1_Click(sender As Object, e As EventArgs) Handles SimpleButton1.Click
        Try
            ' Saves a grid template: only the options copyGridproperty copies reach the new view,
            ' so columns, summaries and appearances are not stored.
            Dim newgridview As New GridView
            copyGridproperty(GridPropertyGrid.SelectedObject, newgridview)
            GridColection.Add(newgridview, MyInput.MyInputBox("grid name", "", Nothing, Nothing, Nothing))
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' G1 is the source and G2 the target. Only the options listed here are copied, and every other
    ''' property of G2 keeps its own value.
    ''' </summary>
    Private Sub copyGridproperty(ByVal G1 As GridView, ByVal G2 As GridView)
        With G2.OptionsBehavior
            .Editable = G1.OptionsBehavior.Editable
            .AllowIncrementalSearch = G1.OptionsBehavior.AllowIncrementalSearch
            .ImmediateUpdateRowPosition = G1.OptionsBehavior.ImmediateUpdateRowPosition
            .KeepFocusedRowOnUpdate = G1.OptionsBehavior.KeepFocusedRowOnUpdate
            .KeepGroupExpandedOnSorting = G1.OptionsBehavior.KeepGroupExpandedOnSorting
        End With
        With G2.OptionsCustomization
            .AllowColumnMoving = G1.OptionsCustomization.AllowColumnMoving
            .AllowColumnResizing = G1.OptionsCustomization.AllowColumnResizing
            .AllowFilter = G1.OptionsCustomization.AllowFilter
            .AllowGroup = G1.OptionsCustomization.AllowGroup
            .AllowRowSizing = G1.OptionsCustomization.AllowRowSizing
            .AllowSort = G1.OptionsCustomization.AllowSort
        End With
        With G2.OptionsFilter
            .AllowColumnMRUFilterList = G1.OptionsFilter.AllowColumnMRUFilterList
            .AllowMRUFilterList = G1.OptionsFilter.AllowMRUFilterList
            .ColumnFilterPopupRowCount = G1.OptionsFilter.ColumnFilterPopupRowCount
        End With
        With G2.OptionsSelection
            .EnableAppearanceFocusedCell = G1.OptionsSelection.EnableAppearanceFocusedCell
            .EnableAppearanceFocusedRow = G1.OptionsSelection.EnableAppearanceFocusedRow
            .EnableAppearanceHideSelection = G1.OptionsSelection.EnableAppearanceHideSelection
            .MultiSelect = G1.OptionsSelection.MultiSelect
            .UseIndicatorForSelection = G1.OptionsSelection.UseIndicatorForSelection
        End With
        With G2.OptionsView
            .AllowCellMerge = G1.OptionsView.AllowCellMerge
            .ColumnAutoWidth = G1.OptionsView.ColumnAutoWidth
            .EnableAppearanceEvenRow = G1.OptionsView.EnableAppearanceEvenRow
            .EnableAppearanceOddRow = G1.OptionsView.EnableAppearanceOddRow
            .ShowFilterPanelMode = G1.OptionsView.ShowFilterPanelMode
            .ShowFooter = G1.OptionsView.ShowFooter
            .ShowGroupPanel = G1.OptionsView.ShowGroupPanel
        End With
        With G2
            .GroupFooterShowMode = G1.GroupFooterShowMode
            .FocusRectStyle = G1.FocusRectStyle
        End With
    End Sub

    ''' <summary>
    ''' Copies column behavior, filtering, horizontal alignment, sorting, summary and display format
    ''' from C1 to c2. Field name, caption and width are not copied, so a template can be applied to
    ''' any column.
    ''' </summary>
    Private Sub CopyColProperty(ByVal C1 As GridColumn, ByVal c2 As GridColumn)
        With c2.OptionsColumn
            .AllowEdit = C1.OptionsColumn.AllowEdit
            .AllowFocus = C1.OptionsColumn.AllowFocus
            .AllowGroup = C1.OptionsColumn.AllowGroup
            .AllowIncrementalSearch = C1.OptionsColumn.AllowIncrementalSearch
            .AllowMerge = C1.OptionsColumn.AllowMerge
            .AllowMove = C1.OptionsColumn.AllowMove
            .AllowSize = C1.OptionsColumn.AllowSize
            .AllowSort = C1.OptionsColumn.AllowSort
        End With
        With c2.OptionsFilter
            .AllowFilter = C1.OptionsFilter.AllowFilter
        End With
        With c2.AppearanceCell
            ' Each UseTextOptions flag is copied along with its alignment, because the alignment
            ' only takes effect when that flag is set.
            .Options.UseTextOptions = C1.AppearanceCell.Options.UseTextOptions
            .TextOptions.HAlignment = C1.AppearanceCell.TextOptions.HAlignment
        End With
        With c2.AppearanceHeader
            .Options.UseTextOptions = C1.AppearanceHeader.Options.UseTextOptions
            .TextOptions.HAlignment = C1.AppearanceHeader.TextOptions.HAlignment
        End With
        With c2
            .SortMode = C1.SortMode
            .SortOrder = C1.SortOrder
            .SummaryItem.SummaryType = C1.SummaryItem.SummaryType
            .SummaryItem.DisplayFormat = C1.SummaryItem.DisplayFormat
            ' Format type and format string are copied together so the string is read under the
            ' matching type.
            .DisplayFormat.FormatType = C1.DisplayFormat.FormatType
            .DisplayFormat.FormatString = C1.DisplayFormat.FormatString
        End With
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        Try
            ' A name that isn't in the collection throws here, so nothing is copied and the
            ' handler reports the error.
            Dim gv = GridColection.Item(MyInput.MyInputBox("grid name", "", Nothing, Nothing, Nothing))
            ' Applies the template's options onto the view currently shown in GridPropertyGrid.
            copyGridproperty(gv, GridPropertyGrid.SelectedObject)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Try
            ' A column template goes into the same collection as grid templates, so its name must
            ' not match any grid template name already stored.
            Dim newgridview As New GridColumn
            CopyColProperty(CollPropertyGrid.SelectedObject, newgridview)
            GridColection.Add(newgridview, MyInput.MyInputBox("colname", "", Nothing, Nothing, Nothing))
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        Try
            ' When a set of columns is being shown, the name is asked for once and that template
            ' is applied to each selected column in turn.
            If CollPropertyGrid.SelectedObjects IsNot Nothing Then
                ' If the name belongs to a grid template, this conversion to GridColumn fails and
                ' the handler reports it.
                Dim col As GridColumn = GridColection.Item(MyInput.MyInputBox("colname", "", Nothing, Nothing, Nothing))
                For Each prop As GridColumn In CollPropertyGrid.SelectedObjects
                    CopyColProperty(col, prop)
                Next
            Else
                ' With a single column shown, the template is applied to that column only; with
                ' none shown, nothing is asked.
                If CollPropertyGrid.SelectedObject Is Nothing Then Exit Sub
                CopyColProperty(GridColection.Item(MyInput.MyInputBox("colname", "", Nothing, Nothing, Nothing)), CollPropertyGrid.SelectedObject)
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' Applies a fixed print layout to the view in GridPropertyGrid: details, headers and footers
    ''' are printed, filter info is not, and even/odd row shading is turned off.
    ''' </summary>
    Private Sub DefaultSettingPrintBTN_Click(sender As Object, e As EventArgs) Handles DefaultSettingPrintBTN.Click
        ' If the property grid is showing something other than a GridView, this conversion throws,
        ' and this method doesn't catch it.
        Dim gv = CType(GridPropertyGrid.SelectedObject, GridView)
        With gv.OptionsPrint
            .PrintDetails = True
            .PrintFilterInfo = False
            .PrintFooter = True
            .PrintGroupFooter = True
            .PrintHeader = True
            .UsePrintStyles = True
            .EnableAppearanceEvenRow = False
            .EnableAppearanceOddRow = False
        End With

        ' Every printed area gets a white background, black text and vertically centered text.
        ' Headers, footers and group rows use a 10 point bold font, and data rows use 9 point
        ' regular.
        With gv.AppearancePrint
            .FooterPanel.BackColor = Color.White
            .FooterPanel.ForeColor = Color.Black
            .FooterPanel.Font = New Font("b nazanin", 10, FontStyle.Bold, GraphicsUnit.Point)
            .FooterPanel.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

            .Row.BackColor = Color.White
            .Row.ForeColor = Color.Black
            .Row.Font = New Font("b nazanin", 9, FontStyle.Regular, GraphicsUnit.Point)
            .Row.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            ' With no wrapping and no trimming, long row text prints on one line without an
            ' ellipsis.
            .Row.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
            .Row.TextOptions.Trimming = DevExpress.Utils.Trimming.None

            .HeaderPanel.BackColor = Color.White
            .HeaderPanel.ForeColor = Color.Black
            .HeaderPanel.Font = New Font("b nazanin", 10, FontStyle.Bold, GraphicsUnit.Point)
            .HeaderPanel.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            .HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
            .HeaderPanel.TextOptions.Trimming = DevExpress.Utils.Trimming.None

            .GroupFooter.BackColor = Color.White
            .GroupFooter.ForeColor = Color.Black
            .GroupFooter.Font = New Font("b nazanin", 10, FontStyle.Bold, GraphicsUnit.Point)
            .GroupFooter.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center

            .GroupRow.BackColor = Color.White
            .GroupRow.ForeColor = Color.Black
            .GroupRow.Font = New Font("b nazanin", 10, FontStyle.Bold, GraphicsUnit.Point)
            .GroupRow.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
            .GroupRow.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
            .GroupRow.TextOptions.Trimming = DevExpress.Utils.Trimming.None
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        ' Static locals keep their values between calls, so G is read only on the first call and
        ' later calls keep using that same view.
        Static count As Integer = 0
        Static G As GridView = GridPropertyGrid.SelectedObject
        Try
            ' The index cycles through the active group summaries. With two of them, successive
            ' calls show index 0, then 1, then 0 again.
            If count >= G.GroupSummary.ActiveCount Then
                count = 0
            End If
            GridPropertyGrid.SelectedObject = G.GroupSummary(count)
            count = count + 1
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SimpleButton5_Click(sender As Object, e As EventArgs) Handles SimpleButton5.Click
        ' The list is refilled so the new unbound column appears, as long as it is shown in the
        ' customization form.
        MGV.AddUnboundColumn()
        FillColumnsList()
    End Sub
End Class
