''' <summary>
''' Lets the user pick print layouts for a grid. CustomShow fills the list from LayoutLists and
''' shows the dialog modally. On OK it returns the value of each selected item; any other close
''' returns Nothing.
''' </summary>
Public Class SelectPrintLayoutFrm
    ''' <summary>
    ''' Turns each row of the report's layout table into an item that pairs its ID with its
    ''' LayoutName.
    ''' </summary>
    Private Function LayoutLists(GIM As GridInfosManager.GridInfosCLS) As Collection
        Dim Reps As New ReportPrint(GIM, Nothing, Nothing, GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode)
        Dim List As New Collection
        For Each dr As DataRow In Reps.PrintLayoutsList(False, False).Rows
            List.Add(New PelvaVel.MyObjects.ComboItem(dr("ID"), CStr(dr("LayoutName"))))
        Next
        Return List
    End Function
    Public Shared Function CustomShow(GIM As GridInfosManager.GridInfosCLS) As Collection
        Using FRM As New SelectPrintLayoutFrm()
        For Each item As PelvaVel.MyObjects.ComboItem In FRM.LayoutLists(GIM)
            FRM.Lists.Items.Add(item)
        Next
        ' With an empty list, OK stays disabled, so there is nothing to confirm.
        FRM.OKBtn.Enabled = FRM.Lists.Items.Count > 0
        FRM.CenterToScreen()
        FRM.ShowDialog()

        If FRM.DialogResult = DialogResult.OK Then
            Dim out As New Collection
            For Each Index As Integer In FRM.Lists.SelectedIndices
                out.Add(FRM.Lists.GetItem(Index).value)
            Next
            Return out
        Else
            Return Nothing
        End If
        End Using
    End Function

    Private Sub Lists_DoubleClick(sender As Object, e As EventArgs) Handles Lists.DoubleClick
        ' A double-click confirms just like OK, so CustomShow still reads the current selection.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Lists_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Lists.SelectedIndexChanged
    End Sub
End Class
