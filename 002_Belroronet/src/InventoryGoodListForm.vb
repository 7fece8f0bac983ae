''' <summary>
''' The stock list of a grid info (InventoryStockListSubItem), with the goods menu on its rows.
''' </summary>
Public Class InventoryGoodListForm
    Inherits GeneralReportForm

    Public Shared Sub CustomShow(Optional ByVal GIM As GridInfosManager.GridInfosCLS = Nothing)
        If GIM Is Nothing Then GIM = New GridInfosManager("InventoryGoodList", Nothing).DefaultGridInfo()
        ShowReport(New InventoryGoodListForm, GIM, Nothing)
    End Sub
End Class
