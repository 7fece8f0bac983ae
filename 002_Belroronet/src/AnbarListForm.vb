''' <summary>
''' The goods list of a grid info (AnbarSubItem), with the goods menu on its rows.
''' </summary>
Public Class AnbarListForm
    Inherits GeneralReportForm

    Private WithEvents Menus As New KallaMenus

    Public Shared Sub CustomShow(Optional ByVal GIM As GridInfosManager.GridInfosCLS = Nothing)
        If GIM Is Nothing Then GIM = New GridInfosManager("GoodList", Nothing).DefaultGridInfo()
        ShowReport(New AnbarListForm, GIM, Nothing)
    End Sub

    Private Sub AnbarListForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' After the report has loaded its grid, the goods menu takes the grid's rows.
        Menus.Grid = Controls.OfType(Of DevExpress.XtraGrid.GridControl)().First()
    End Sub

    Private Sub Menus_GetAccountCode(ByRef Code As Integer) Handles Menus.GetAccountCode
        Code = PelvaVel.myTools.DataTools.NullFilter(CType(Menus.Grid.MainView, DevExpress.XtraGrid.Views.Grid.GridView).GetFocusedRowCellValue("GoodSysCode"), 0)
    End Sub
End Class
