''' <summary>
''' The goods list of a grid info (AnbarSubItem), with the goods menu on its rows.
''' </summary>
Public Class AnbarListForm
    Inherits GeneralReportForm

    Public Shared Sub CustomShow(Optional ByVal GIM As GridInfosManager.GridInfosCLS = Nothing)
        If GIM Is Nothing Then GIM = New GridInfosManager("GoodList", Nothing).DefaultGridInfo()
        ShowReport(New AnbarListForm, GIM, Nothing)
    End Sub
End Class
