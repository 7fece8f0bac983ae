''' <summary>
''' Hosts a set of document-creation menu items and lends them to a caller's menu. The host supplies
''' the current account through the GetAccountCode event. The items live in MainMenuCtrl until the
''' DocMenu setter or ContMenu moves them out. Each click handler passes the account and the
''' NonModalDocs flag to a DocTemplate method, and raises DocChanged only when that call returns
''' True.
''' </summary>
Public Class PersonDocMenus

    ''' <summary>
    ''' Handlers write the account into Code by reference, so the host decides which account every
    ''' menu action works on.
    ''' </summary>
    Public Event GetAccountCode(ByRef Code As Integer)
    Public Event DocChanged()
    Private Function AccountCode() As Integer
        ' Code starts at 0 and the method returns whatever the handlers leave in it, so with no
        ' handler attached every action gets account 0.
        Dim Code As Integer = 0
        RaiseEvent GetAccountCode(Code)
        Return Code
    End Function
    Private _Nonmodal As Boolean
    ''' <summary>
    ''' Forwarded unchanged to each DocTemplate call made by the click handlers.
    ''' </summary>
    Public Property NonModalDocs As Boolean
        Get
            Return _Nonmodal
        End Get
        Set(value As Boolean)
            _Nonmodal = value
        End Set
    End Property
    Private _DocMenu As ToolStripMenuItem
    Public Property DocMenu As ToolStripMenuItem
        Get
            Return _DocMenu
        End Get
        Set(Value As ToolStripMenuItem)
            _DocMenu = Value
            If Value Is Nothing Then Exit Property
            ' In design mode the menu is stored but no items are moved.
            If DesignMode Then Exit Property
            ' The loop bound is fixed before the first pass, and index 0 is taken each time
            ' because RemoveAt shifts the rest down; with 3 items, three passes each move the
            ' current first one. Afterwards MainMenuCtrl is empty, so a later ContMenu call or
            ' DocMenu assignment finds nothing to move.
            For i = 0 To MainMenuCtrl.Items.Count - 1
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : _DocMenu.DropDownItems.Add(It)
            Next

        End Set
    End Property
    ''' <summary>
    ''' Moves the items the same way as the DocMenu setter, but into a new context menu; only the
    ''' first of these moves gets any items.
    ''' </summary>
    Function ContMenu() As ContextMenuStrip
        Dim M As ContextMenuStrip = New ContextMenuStrip
        For i = 0 To MainMenuCtrl.Items.Count - 1
            Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : M.Items.Add(It)
        Next
        Return M

    End Function
    Function ContMenuWithList() As ContextMenuStrip

        Dim M As ContextMenuStrip = ContMenu()
        M.Items.Add(New ToolStripSeparator)
        ' These two entries read the account code when clicked, not when the menu is built.
        M.Items.Add(My.Resources.FlexContextMenuPersonAccountList, Nothing, AddressOf ShowAccountList)
        M.Items.Add(My.Resources.FlexContextMenuPersonAccountProperty, Nothing, AddressOf ShowAccountProperty)
        Return M

    End Function
    Private Sub ShowAccountList(Sender As Object, E As EventArgs)
        AccountContextMenu.ShowAccountList(AccountCode())
    End Sub
    Private Sub ShowAccountProperty(Sender As Object, E As EventArgs)
        Try
            ' Any exception from building or showing the properties is reported through the error
            ' message box instead of being propagated.
            PropertyViewerFrm.CustomShow(PropertyViewCls.PersonPropertyData(New PersonAccount(AccountCode(), 0L, False)))
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub DaryaftNaghd_Click(sender As Object, e As EventArgs) Handles DaryaftNaghd.Click
        ' AmountOut here and AmountIn in PardakhtNaghd_Click are the only difference between the
        ' two cash handlers.
        If DocTemplate.CashToPerson(AccountCode(), DocRowCls.AmountStatusEnum.AmountOut, NonModalDocs) Then

            RaiseEvent DocChanged()
        End If
    End Sub

    Private Sub PardakhtNaghd_Click(sender As Object, e As EventArgs) Handles PardakhtNaghd.Click
        If DocTemplate.CashToPerson(AccountCode(), DocRowCls.AmountStatusEnum.AmountIn, NonModalDocs) Then
            RaiseEvent DocChanged()

        End If
    End Sub

    Private Sub KharjCheck_Click(sender As Object, e As EventArgs) Handles KharjCheck.Click
        ' The third argument is a one-element array whose only value is 0.
        If DocTemplate.CheckInOutToPerson(AccountCode, NonModalDocs, New Integer(0) {}) Then
            RaiseEvent DocChanged()

        End If
    End Sub
    Private Sub daryaftHavaleh_Click(sender As Object, e As EventArgs) Handles DaryaftHavaleh.Click
        ' The first argument is fixed at 0; BaskHavalehToPerson below gets the same 0.
        If DocTemplate.PersonHavalehToBank(0, AccountCode(), NonModalDocs) Then
            RaiseEvent DocChanged()

        End If
    End Sub
    Private Sub pardakhtHavaleh_Click(sender As Object, e As EventArgs) Handles PardakhtHavaleh.Click
        If DocTemplate.BaskHavalehToPerson(0, AccountCode, NonModalDocs) Then
            RaiseEvent DocChanged()

        End If
    End Sub
    Private Sub enteghal_Click(sender As Object, e As EventArgs) Handles EnteghalHesab.Click
        If DocTemplate.PersonToPerson(AccountCode, NonModalDocs) Then
            RaiseEvent DocChanged()
        End If
    End Sub

    Private Sub DaryaftCheck_Click(sender As Object, e As EventArgs) Handles DaryaftCheck.Click
        If DocTemplate.CheckInFromPerson(AccountCode(), NonModalDocs) Then
            RaiseEvent DocChanged()
        End If
    End Sub

    Private Sub PardakhtCheck_Click(sender As Object, e As EventArgs) Handles PardakhtCheck.Click
        If DocTemplate.CheckOutToPerson(AccountCode, 0, NonModalDocs) Then
            RaiseEvent DocChanged()
        End If
    End Sub

    Private Sub PersonGroup_Click(sender As Object, e As EventArgs) Handles PersonGroup.Click
        ' This is the only handler that does not pass the account code.
        If DocTemplate.DocForPersonGroup(NonModalDocs) Then
            RaiseEvent DocChanged()
        End If
    End Sub
End Class
