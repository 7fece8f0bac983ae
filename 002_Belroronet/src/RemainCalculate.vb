Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports PelvaVel.myTools

''' <summary>
''' The running remain of a list (a ledger, an account card): the unbound column RemainField
''' (Remain when none is named) shows, on each row, the sum of Field1 minus Field2 over the rows
''' from the top of the grid as it is sorted and filtered down to that row.
''' </summary>
Public Class RemainCalculate
    Private ReadOnly Field1 As String
    Private ReadOnly Field2 As String
    Private ReadOnly RemainField As String
    Private WithEvents View As GridView
    Private Remains As Dictionary(Of Integer, Decimal)

    Public Sub New(Field1Name As String, Field2Name As String, Ctrl As GridLayoutManagerCTRL, GV As GridView, RemainFieldName As String)
        Field1 = Field1Name
        Field2 = Field2Name
        RemainField = If(RemainFieldName, "Remain")
        View = GV
    End Sub

    Private Sub Reset(sender As Object, e As EventArgs) Handles View.DataSourceChanged, View.EndSorting, View.ColumnFilterChanged
        Remains = Nothing
    End Sub

    Private Sub View_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles View.CellValueChanged
        Remains = Nothing
    End Sub

    Private Sub View_CustomUnboundColumnData(sender As Object, e As CustomColumnDataEventArgs) Handles View.CustomUnboundColumnData
        If Not e.IsGetData OrElse Not String.Equals(e.Column.FieldName, RemainField, StringComparison.OrdinalIgnoreCase) Then Exit Sub
        If Remains Is Nothing Then Calculate()
        Dim Value As Decimal
        If Remains.TryGetValue(e.ListSourceRowIndex, Value) Then e.Value = Value
    End Sub

    Private Sub Calculate()
        Remains = New Dictionary(Of Integer, Decimal)
        Dim Sum As Decimal = 0
        For i As Integer = 0 To View.RowCount - 1
            Dim Handle As Integer = View.GetVisibleRowHandle(i)
            If Field1 IsNot Nothing Then Sum += CDec(DataTools.NullFilter(View.GetRowCellValue(Handle, Field1), 0))
            If Field2 IsNot Nothing Then Sum -= CDec(DataTools.NullFilter(View.GetRowCellValue(Handle, Field2), 0))
            Remains(View.GetDataSourceRowIndex(Handle)) = Sum
        Next
    End Sub
End Class
