''' <summary>
''' The list of the cost accounts and their rows (the main window's cost lists): a view of the grid infos "CostList", shown in the program's list form
''' RooznamehListForm with the document menus of its rows.
''' </summary>
Public Class CostListForm
    Public Shared Sub CustomShow(ByVal GIM As GridInfosManager.GridInfosCLS)
        If GIM Is Nothing Then GIM = (New GridInfosManager("CostList", Nothing)).DefaultGridInfo
        RooznamehListForm.CustomShow(GIM)
    End Sub
End Class
