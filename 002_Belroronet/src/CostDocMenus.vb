''' <summary>
''' Moves a set of cost-document commands into a host menu and runs a document template when one is
''' clicked. At run time, setting DocMenu moves every item of MainMenuCtrl into that menu. Each
''' click handler first raises GetAccountCode so the host can supply an account code. It then calls
''' a DocTemplate method with that code and the NonModalDocs flag, and raises DocChanged only when
''' that call returns True.
''' </summary>
Public Class CostDocMenus
    Inherits System.ComponentModel.Component
    Public Event GetAccountCode(ByRef Code As Integer)
    Public Event DocChanged()
    Dim _DocMenu As ToolStripMenuItem
    Dim _Nonmodal As Boolean

    Public Property NonModalDocs() As Boolean
        Get
            Return _Nonmodal
        End Get
        Set(value As Boolean)
            _Nonmodal = value
        End Set
    End Property

    Private Function AccountCode() As Integer
        ' Starts at 0, so the code stays 0 when no handler sets it.
        Dim Code As Integer = 0
        RaiseEvent GetAccountCode(Code)
        Return Code
    End Function

    Property DocMenu() As ToolStripMenuItem
        Get
            Return _DocMenu
        End Get
        Set(value As ToolStripMenuItem)
            _DocMenu = value
            If value Is Nothing Then Return
            ' Skipping this in the designer leaves MainMenuCtrl's items where they are.
            If DesignMode Then Return
            For i As Integer = 0 To MainMenuCtrl.Items.Count - 1
                ' The count is read once, before the loop. Each pass takes index 0 because
                ' removing an item shifts the rest down, so the items keep their order.
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : _DocMenu.DropDownItems.Add(It)
            Next
        End Set
    End Property

    Private Sub PardakhtNaghd_Click(sender As Object, e As EventArgs) Handles PardakhtNaghd.Click
        If DocTemplate.CashToCost(AccountCode, _Nonmodal) Then RaiseEvent DocChanged()
    End Sub

    Private Sub KharjCheck_Click(sender As Object, e As EventArgs) Handles KharjCheck.Click
        If DocTemplate.CheckInOutToCost(AccountCode, 0, _Nonmodal) Then RaiseEvent DocChanged()
    End Sub

    Private Sub BankCost_Click(sender As Object, e As EventArgs) Handles BankCost.Click
        If DocTemplate.CostToBank(0, AccountCode, _Nonmodal) Then RaiseEvent DocChanged()
    End Sub

    Private Sub PardakhtCheck_Click(sender As Object, e As EventArgs) Handles PardakhtCheck.Click
        If DocTemplate.CheckOutToCost(AccountCode, 0, _Nonmodal) Then RaiseEvent DocChanged()
    End Sub

    Private Sub PersonCost_Click(sender As Object, e As EventArgs) Handles PersonCost.Click
        If DocTemplate.PersonToCost(AccountCode, 0, _Nonmodal) Then RaiseEvent DocChanged()
    End Sub
End Class
