''' <summary>
''' The list of received cheques: a view of the grid infos "CheckInList" (its first view when none is given),
''' shown in the program's list form RooznamehListForm with the document menus of its rows.
''' </summary>
Public Class CheckInDetailForm
    Public Shared Sub CustomShow(Optional ByVal GIM As GridInfosManager.GridInfosCLS = Nothing)
        If GIM Is Nothing Then GIM = (New GridInfosManager("CheckInList", Nothing)).DefaultGridInfo
        RooznamehListForm.CustomShow(GIM)
    End Sub

    ''' <summary>
    ''' Shows the rows of Table (the cheques the main window's alarm found) in the layout of GIM.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal Table As DataTable, ByVal GIM As GridInfosManager.GridInfosCLS)
        Dim Frm As New RooznamehListForm
        Try
            If GIM Is Nothing Then GIM = (New GridInfosManager("CheckInList", Nothing)).DefaultGridInfo
            Frm.GridLayoutManagerCTRL1.GridInfoObject = GIM
            Frm.GridLayoutManagerCTRL1.RestoreDefaultLayout()
            Frm.MdiParent = AppVar.MainMIDIForm
            PublicTools.CustomizeGridApearence(Frm.MainGrid)
            Frm.MainGrid.DataSource = Table
            Frm.Show()
            Frm.Focus()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            Frm.Dispose()
        End Try
    End Sub
End Class
