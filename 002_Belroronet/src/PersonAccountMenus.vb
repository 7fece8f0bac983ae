' Supplies a set of person-account actions (add, edit, delete, discount card, contacts, branch
' contacts, credit and more) and moves its designed menu items either into a grid's context menu
' or under a host menu item. The host reports the selected account by handling GetAccountCode,
' which most actions query before opening a form. Actions that may change data raise
' AccountChanged so the host can refresh. Double-clicking the grid or pressing Enter on it runs
' the same action as the ListHesab item.
Option Compare Text
Imports DevExpress.XtraGrid
Imports PelvaVel

Public Class PersonAccountMenus
    ''' <summary>
    ''' The handler writes the selected account's code into Code; if it is left at 0, the actions
    ''' treat it as no selection.
    ''' </summary>
    Public Event GetAccountCode(ByRef Code As Integer)
    Public Event AccountChanged()
    ''' <summary>
    ''' Declared WithEvents so the DoubleClick and KeyPress handlers below attach to whichever grid
    ''' is assigned.
    ''' </summary>
    Private WithEvents _Grid As GridControl
    Public Property Grid() As GridControl
        Set(Value As GridControl)
            _Grid = Value
            If Value Is Nothing Then Return
            If DesignMode Then Return
            ' Replaces any context menu the grid already had.
            Value.ContextMenuStrip = New ContextMenuStrip()
            ' The loop bound is read once, and each pass takes item 0 because removal shifts the
            ' rest down. MainMenuCtrl ends up empty, so whichever of Grid or MainMenu is set first
            ' receives every item and the other gets none.
            For i As Integer = 0 To MainMenuCtrl.Items.Count - 1
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : Value.ContextMenuStrip.Items.Add(It)
            Next
        End Set
        Get
            Return _Grid
        End Get
    End Property

    ''' <summary>
    ''' Raises the event on every call, so callers that use AccountCode() twice run the host handler
    ''' twice.
    ''' </summary>
    Private Function AccountCode() As Integer
        Dim Code As Integer = 0
        RaiseEvent GetAccountCode(Code)
        Return Code
    End Function

    Private _MainMenu As ToolStripMenuItem
    Public Property MainMenu() As ToolStripMenuItem
        Set(Value As ToolStripMenuItem)
            _MainMenu = Value
            If Value Is Nothing Then Return
            If DesignMode Then Return
            For i As Integer = 0 To MainMenuCtrl.Items.Count - 1
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : _MainMenu.DropDownItems.Add(It)
            Next
        End Set
        Get
            Return _MainMenu
        End Get
    End Property

    Private Sub EditAcc_Click(sender As Object, e As EventArgs) Handles EditAccount.Click
        ' With no selection this passes 0, the same argument the add action uses. AccountChanged
        ' is raised only when the form reports success.
        If AddPersonForm.CustomShow(AccountCode()) Then RaiseEvent AccountChanged()
    End Sub
    Private Sub DiscountCardFrm_Click(sender As Object, e As EventArgs) Handles DiscountCardFrm.Click
        ' Calls with no selected account do nothing.
        If AccountCode() > 0 Then
            Try
                DiscountCardForm.CustomShow(AccountCode())
            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex,,, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
            End Try

        End If
    End Sub
    Private Sub NewAcc_Click(sender As Object, e As EventArgs) Handles AddAccount.Click
        If AddPersonForm.CustomShow(0) Then RaiseEvent AccountChanged()
    End Sub
    Private Sub Group_Click(sender As Object, e As EventArgs)
        GroupsForm.PersonGroupCustomShow()
    End Sub
    Private Sub ListHesab_Click(sender As Object, e As EventArgs) Handles ListHesab.Click
        ' The flag is True for a menu click and False when routed from the grid, because then
        ' sender is the grid.
        If AccountCode() > 0 Then PersonDocDetailForm.CustomShow(AccountCode(), sender.Equals(ListHesab))
    End Sub
    Private Sub Delete_Click(sender As Object, e As EventArgs) Handles DeleteAccount.Click
        Try
            If AccountCode() > 0 Then
                Dim AA As New PersonAccount(AccountCode)
                ' Default button two (No) means pressing Enter on the prompt does not delete.
                If MyMsg.MyMsgBox(String.Format(My.Resources.DeleteThisAccount, AA.Title),
                                  vbYesNo Or vbCritical Or vbDefaultButton2) = vbYes Then
                    ' AccountChanged follows only a confirmed delete.
                    AA.Delete()
                    RaiseEvent AccountChanged()
                End If
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex,,, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
        End Try
    End Sub

    Private Sub _Grid_DoubleClick(sender As Object, e As EventArgs) Handles _Grid.DoubleClick
        ListHesab_Click(sender, Nothing)
    End Sub
    Private Sub MainMenuCtrl_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MainMenuCtrl.ItemClicked

    End Sub

    Private Sub ContactForm_Click(sender As Object, e As EventArgs) Handles ContactForm.Click
        If AccountCode() > 0 Then
            Dim Person As New PersonAccount(AccountCode)
            Try
                ' An account without a linked contact still opens the viewer, with empty contact
                ' data.
                If Person.ContactId > 0 Then
                    PropertyViewerFrm.CustomShow(PropertyViewCls.ContactPropertyData(New ContactCls(Person.ContactId, True)))
                Else
                    PropertyViewerFrm.CustomShow(PropertyViewCls.ContactPropertyData(Nothing, Nothing))
                End If
            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex,,, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
            End Try
        End If
    End Sub

    Private Sub BranchContactFRM_Click(sender As Object, e As EventArgs) Handles BranchContactFRM.Click
        If AccountCode() > 0 Then
            Try
                BranchContactForm.CustomShow(AccountCode())
            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex,,, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
            End Try

        End If
    End Sub
    Private Sub PersonCreditManageFRM_Click(sender As Object, e As EventArgs) Handles PersonCreditManageFRM.Click
        If AccountCode() > 0 Then
            Try

                PersonCreditForm.CustomShow(AccountCode(), sender.Equals(PersonCreditManageFRM))
            Catch ex As Exception
                MyMsg.MyErrorMsgBox(ex,,, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
            End Try
        End If
    End Sub

    Private Sub EditContactForm_Click(sender As Object, e As EventArgs) Handles EditContact.Click
        If AccountCode() > 0 Then
            Dim Person As New PersonAccount(AccountCode)
            If Person.ContactId > 0 Then
                Try
                    Dim LoadedContact As New ContactCls(Person.ContactId, True)

                    Dim SharedContact As ContactCls = ContactCls.GetContact(LoadedContact)
                    ' Edits only when GetContact returns an instance other than the one just
                    ' loaded.
                    If Not ReferenceEquals(SharedContact, LoadedContact) = True Then
                        SharedContact.EditContact()
                    End If
                Catch ex As Exception
                    MyMsg.MyErrorMsgBox(ex,,, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod()))
                End Try
            End If
        End If
    End Sub
    Private Sub _Grid_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _Grid.KeyPress
        ' vbCr is the character produced by the Enter key.
        If CStr(e.KeyChar) = vbCr Then
            _Grid_DoubleClick(sender, Nothing)
        End If
    End Sub
End Class
