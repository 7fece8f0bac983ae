''' <summary>
''' The person lists (the main window's PersonListSubItem): a view of the grid infos "PersonList",
''' shown in the program's list form RooznamehListForm with the menus of its rows.
''' </summary>
Public Class PersonListForm
    Public Shared Sub CustomShow(ByVal GIM As GridInfosManager.GridInfosCLS)
        If GIM Is Nothing Then GIM = (New GridInfosManager("PersonList", Nothing)).DefaultGridInfo
        RooznamehListForm.CustomShow(GIM)
    End Sub
End Class
