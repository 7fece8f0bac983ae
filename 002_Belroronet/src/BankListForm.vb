''' <summary>
''' The list of the bank accounts and their rows (the main window's bank lists): a view of the grid infos "BankList", shown in the program's list form
''' RooznamehListForm with the document menus of its rows.
''' </summary>
Public Class BankListForm
    Public Shared Sub CustomShow(ByVal GIM As GridInfosManager.GridInfosCLS)
        If GIM Is Nothing Then GIM = (New GridInfosManager("BankList", Nothing)).DefaultGridInfo
        RooznamehListForm.CustomShow(GIM)
    End Sub
End Class
