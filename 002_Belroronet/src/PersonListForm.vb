''' <summary>
''' The person lists (the main window's PersonListSubItem): a view of the grid infos "PersonList",
''' shown in the program's list form RooznamehListForm with the menus of its rows.
''' </summary>
Public Class PersonListForm
    Private WithEvents Menus As New PersonAccountMenus
    Private List As RooznamehListForm

    Public Shared Sub CustomShow(ByVal GIM As GridInfosManager.GridInfosCLS)
        If GIM Is Nothing Then GIM = (New GridInfosManager("PersonList", Nothing)).DefaultGridInfo
        RooznamehListForm.CustomShow(GIM)
        ' The person menu takes the rows of the list shown, once a list.
        For Each F In My.Application.OpenForms.OfType(Of RooznamehListForm)().Where(Function(x) x.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id AndAlso x.MainGrid.Tag Is Nothing)
            Dim P As New PersonListForm With {.List = F}
            F.MainGrid.Tag = P
            P.Menus.Grid = F.MainGrid
        Next
    End Sub

    Private Sub Menus_GetAccountCode(ByRef Code As Integer) Handles Menus.GetAccountCode
        Code = PelvaVel.myTools.DataTools.NullFilter(If(List.MainGridView.GetFocusedRowCellValue("AccountSysCode"), List.MainGridView.GetFocusedRowCellValue("AccountCode")), 0)
    End Sub
End Class
