' Numbers grid rows in the order they are shown. A hidden row-number column is found by its Name
' or created, then kept as an unbound Integer column. The grid asks for its values through
' CustomUnboundColumnData, and each value is the row's handle plus one. The row indicator shows
' the same one-based number. The layout manager's LayoutChanged event reapplies this setup, so a
' loaded layout cannot leave the column missing or bound, while CalRowField instead switches it to
' Bound and writes the numbers into the rows directly.
Option Compare Text
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid

Public Class AutoPutRowNoInColNew
    Public WithEvents Grid As GridView
    Private RowNoField As String = "Auto_Row_No"
    Public Sub New(GridVar As GridView, DT As DataTable, GL As GridLayoutManagerCTRL, Optional ByVal RowNoF As String = "Auto_Row_No")
        RowNoField = RowNoF
        Grid = GridVar
        _GL = GL
        ' The column is set up at once, so it exists before any LayoutChanged event arrives.
        NewCheckCol()
    End Sub
  
    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As RowIndicatorCustomDrawEventArgs) Handles Grid.CustomDrawRowIndicator
        Dim grd As GridView = CType(sender, GridView)
        ' Only data rows get a number, since group and other special rows have negative handles;
        ' row handle 0 shows "1".
        If e.Info.IsRowIndicator And e.RowHandle >= 0 Then
            e.Info.DisplayText = (e.RowHandle + 1).ToString
        End If
    End Sub
    Public Sub Refresh(GridVar As GridView, DT As DataTable, GL As GridLayoutManagerCTRL)
    End Sub
    Public Sub CalRowField()
        CheckCol()
        With Grid
            ' Walks visible row handles 0 to RowCount-1 and writes 1 to RowCount, so three visible
            ' rows get 1, 2 and 3.
            For I = 0 To .RowCount - 1
                .SetRowCellValue(I, RowNoField, I + 1)
            Next
        End With
    End Sub
    Private Sub CheckCol()
        ' The lookup is by column Name, which CreateCol sets to the same text as FieldName.
        Dim Grcolrowno As GridColumn = Grid.Columns.ColumnByName(RowNoField)
        If Grcolrowno Is Nothing Then
            Grcolrowno = CreateCol()
        End If
        Grcolrowno.FieldName = RowNoField

        Grcolrowno.UnboundType = UnboundColumnType.Bound
    End Sub
    Private Function CreateCol() As GridColumn
        Dim Grcolrowno As GridColumn = Grid.Columns.Add
        Grcolrowno.Name = RowNoField
        Grcolrowno.FieldName = RowNoField
        Grcolrowno.Caption = My.Resources.ColRowNo
        Grcolrowno.AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
        Grcolrowno.Visible = False
        Grcolrowno.OptionsColumn.AllowEdit = False
        Grcolrowno.OptionsColumn.AllowFocus = False
        Grcolrowno.OptionsColumn.AllowSort = DefaultBoolean.False
        Grcolrowno.OptionsFilter.AllowFilter = True
        Grcolrowno.OptionsColumn.ShowInCustomizationForm = True
        Grcolrowno.SummaryItem.SummaryType = SummaryItemType.Count
        Return Grcolrowno
    End Function

    Private WithEvents _GL As GridLayoutManagerCTRL
    Private Sub _GL_LayoutChanged() Handles _GL.LayoutChanged
        NewCheckCol()
    End Sub

    Private Sub Grid_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles Grid.CustomUnboundColumnData
        ' Under Option Compare Text this name check ignores case. For example, list source row 7
        ' shown at handle 2 gets 3, so numbers follow the current sort and filter.
        If e.Column.Name = RowNoField And e.IsGetData Then
            e.Value = Grid.GetRowHandle(e.ListSourceRowIndex) + 1
        End If
    End Sub
    Private Sub NewCheckCol()
        Dim Grcolrowno As GridColumn = Grid.Columns.ColumnByName(RowNoField)
        If Grcolrowno Is Nothing Then
            Grcolrowno = CreateCol()
        End If
        ' Setting Bound first means the Integer assignment always changes the property's value.
        Grcolrowno.UnboundType = UnboundColumnType.Bound
        Grcolrowno.UnboundType = UnboundColumnType.Integer
    End Sub
End Class
