''' <summary>
''' The list of the cash box rows (the main window's cash lists): a view of the grid infos "CashList", shown in the program's list form
''' RooznamehListForm with the document menus of its rows.
''' </summary>
Public Class SandooghDocDetailForm
    Public Shared Sub CustomShow(ByVal GIM As GridInfosManager.GridInfosCLS, Optional ByVal FromDate As String = "", Optional ByVal ToDate As String = "")
        If GIM Is Nothing Then GIM = (New GridInfosManager("CashList", Nothing)).DefaultGridInfo
        RooznamehListForm.CustomShow(GIM, FromDate, ToDate)
    End Sub
End Class
