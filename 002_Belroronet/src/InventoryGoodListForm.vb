''' <summary>
''' The stock list of a grid info (InventoryStockListSubItem), with the goods menu on its rows.
''' </summary>
Public Class InventoryGoodListForm
    Inherits GeneralReportForm

    Private WithEvents Menus As New InventoryGoodMenus

    Public Shared Sub CustomShow(Optional ByVal GIM As GridInfosManager.GridInfosCLS = Nothing)
        If GIM Is Nothing Then GIM = New GridInfosManager("InventoryGoodList", Nothing).DefaultGridInfo()
        ShowReport(New InventoryGoodListForm, GIM, Nothing)
    End Sub

    Private Sub InventoryGoodListForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' After the report has loaded its grid, the goods menu takes the grid's rows.
        Menus.Grid = Controls.OfType(Of DevExpress.XtraGrid.GridControl)().First()
    End Sub

    Private Sub Menus_GetAccountCode(ByRef Code As Integer) Handles Menus.GetAccountCode
        Code = PelvaVel.myTools.DataTools.NullFilter(CType(Menus.Grid.MainView, DevExpress.XtraGrid.Views.Grid.GridView).GetFocusedRowCellValue("GoodSysCode"), 0)
    End Sub
End Class
