''' <summary>
''' The list of issued cheques: a view of the grid infos "CheckOutList" (its first view when none is given),
''' shown in the program's list form RooznamehListForm with the document menus of its rows.
''' </summary>
Public Class CheckOutDetailForm
    Private WithEvents Menus As New CheckOutDocMenus
    Private List As RooznamehListForm

    Public Shared Sub CustomShow(Optional ByVal GIM As GridInfosManager.GridInfosCLS = Nothing)
        If GIM Is Nothing Then GIM = (New GridInfosManager("CheckOutList", Nothing)).DefaultGridInfo
        RooznamehListForm.CustomShow(GIM)
        For Each F In My.Application.OpenForms.OfType(Of RooznamehListForm)().Where(Function(x) x.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id)
            JoinMenus(F)
        Next
    End Sub

    ''' <summary>
    ''' The cheque menus (pay, cleared, not cleared, take back) on the list's menu bar, once a list,
    ''' acting on the selected rows.
    ''' </summary>
    Private Shared Sub JoinMenus(ByVal F As RooznamehListForm)
        If F.MainGrid.Tag IsNot Nothing Then Exit Sub
        Dim C As New CheckOutDetailForm With {.List = F}
        F.MainGrid.Tag = C
        Dim Item As New ToolStripMenuItem(F.GridLayoutManagerCTRL1.GridInfoObject.DisplayName)
        F.Menu1.Items.Add(Item)
        C.Menus.DocMenu = Item
    End Sub

    Private Sub Menus_GetDetailCodes(ByRef Code() As Integer) Handles Menus.GetDetailCodes
        Code = List.MainGridView.GetSelectedRows().Select(Function(H) CInt(PelvaVel.myTools.DataTools.NullFilter(List.MainGridView.GetRowCellValue(H, "DetailCode"), 0))).ToArray()
    End Sub

    Private Sub Menus_DocChanged() Handles Menus.DocChanged
        List.GridLayoutManagerCTRL1.RefreshData()
    End Sub

    ''' <summary>
    ''' Shows the rows of Table (the cheques the main window's alarm found) in the layout of GIM.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal Table As DataTable, ByVal GIM As GridInfosManager.GridInfosCLS)
        Dim Frm As New RooznamehListForm
        Try
            If GIM Is Nothing Then GIM = (New GridInfosManager("CheckOutList", Nothing)).DefaultGridInfo
            Frm.GridLayoutManagerCTRL1.GridInfoObject = GIM
            Frm.GridLayoutManagerCTRL1.RestoreDefaultLayout()
            Frm.MdiParent = AppVar.MainMIDIForm
            PublicTools.CustomizeGridApearence(Frm.MainGrid)
            Frm.MainGrid.DataSource = Table
            Frm.Show()
            JoinMenus(Frm)
            Frm.Focus()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            Frm.Dispose()
        End Try
    End Sub
End Class
