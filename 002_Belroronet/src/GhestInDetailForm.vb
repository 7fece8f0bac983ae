''' <summary>
''' The list of the instalments to be received (the main window's instalment lists): a view of the grid infos "GhestInList", shown in the program's list form
''' RooznamehListForm with the document menus of its rows.
''' </summary>
Public Class GhestInDetailForm
    Public Shared Sub CustomShow(ByVal GIM As GridInfosManager.GridInfosCLS)
        If GIM Is Nothing Then GIM = (New GridInfosManager("GhestInList", Nothing)).DefaultGridInfo
        RooznamehListForm.CustomShow(GIM)
    End Sub

    ''' <summary>Shows the rows of Table (the instalments the main window's alarm found) in the layout of GIM.</summary>
    Public Shared Sub CustomShow(ByVal Table As DataTable, ByVal GIM As GridInfosManager.GridInfosCLS)
        Try
            If GIM Is Nothing Then GIM = (New GridInfosManager("GhestInList", Nothing)).DefaultGridInfo
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            Exit Sub
        End Try
        CheckInDetailForm.CustomShow(Table, GIM)
    End Sub
End Class
