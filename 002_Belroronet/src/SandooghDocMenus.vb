''' <summary>
''' Moves the items of its own MainMenuCtrl into a menu item the host assigns, and raises DocChanged
''' after either of two cash commands when DocTemplate.CashToPerson returns True.
''' </summary>
Public Class SandooghDocMenus
    Event DocChanged()
    Dim _DocMenu As ToolStripMenuItem
    Dim _Nonmodal As Boolean
    Public Property NonModalDocs As Boolean
        Get
            Return _Nonmodal
        End Get
        Set(value As Boolean)
            _Nonmodal = value
        End Set
    End Property
    Public Property DocMenu As ToolStripMenuItem
        Get
            Return _DocMenu
        End Get
        Set(value As ToolStripMenuItem)
            _DocMenu = value
            If value Is Nothing Then Exit Property
            If DesignMode Then Exit Property
            For i = 0 To MainMenuCtrl.Items.Count - 1
                ' Always takes index 0 because each RemoveAt shifts the rest down; the loop bound
                ' is read once, so three items mean three passes and an empty MainMenuCtrl.
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : _DocMenu.DropDownItems.Add(It)
            Next
        End Set
    End Property

    Private Sub DaryaftNaghd_Click(sender As Object, e As EventArgs) Handles DaryaftNaghd.Click
        If DocTemplate.CashToPerson(0, DocRowCls.AmountStatusEnum.AmountOut, NonModalDocs) Then RaiseEvent DocChanged()
    End Sub

    Private Sub PardakhtNaghd_Click(sender As Object, e As EventArgs) Handles PardakhtNaghd.Click
        If DocTemplate.CashToPerson(0, DocRowCls.AmountStatusEnum.AmountIn, NonModalDocs) Then RaiseEvent DocChanged()
    End Sub
End Class
