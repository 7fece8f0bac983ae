' Puts account menu items into a grid's context menu or under a host menu item, and runs edit,
' new, group, list, delete and contact actions on an account. The host supplies the selected
' account by handling GetAccountCode and setting its ByRef argument. It learns of saves and
' deletes through AccountChanged. Setting Grid or MainMenu moves every item out of MainMenuCtrl,
' so whichever is set first takes them all.
Option Compare Text
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.ToolBar
Imports DevExpress.XtraGrid
Imports PelvaVel

Public Class UpAccountAccountMenus
    Public Event GetAccountCode(ByRef Code As Integer)
    Public Event AccountChanged()
    Private WithEvents _Grid As GridControl
    Public Property Grid As GridControl
        Get
            Return _Grid
        End Get
        Set(ByVal value As GridControl)
            _Grid = value
            If value Is Nothing Then Exit Property
            If Me.DesignMode Then Exit Property
            value.ContextMenuStrip = New ContextMenuStrip
            For i = 0 To MainMenuCtrl.Items.Count - 1
                ' Always takes index 0 because RemoveAt shifts the rest down, and the loop bound
                ' is read once: with 4 items, 4 passes each move the current first item.
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : value.ContextMenuStrip.Items.Add(It)
            Next
            If AppVar.Language = "English" Then
                ListHesab.Text = "Account List"
            End If
        End Set
    End Property
    ''' <summary>
    ''' Stays 0 if no handler sets the code, and every caller treats 0 or less as no account
    ''' selected.
    ''' </summary>
    Private Function AccountCode() As Integer
        Dim result As Integer = 0

        RaiseEvent GetAccountCode(result)
        Return result
    End Function

    Private _MainMenu As ToolStripMenuItem
    Public Property MainMenu As ToolStripMenuItem
        Get
            Return _MainMenu
        End Get
        Set(ByVal value As ToolStripMenuItem)
            _MainMenu = value
            If value Is Nothing Then Exit Property
            If Me.DesignMode Then Exit Property
            For i = 0 To MainMenuCtrl.Items.Count - 1
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : _MainMenu.DropDownItems.Add(It)
            Next
        End Set
    End Property
    Private Sub EditAcc_Click(sender As Object, e As EventArgs)
        ' AccountChanged is raised only when CustomShow returns True.
        If AddPersonForm.CustomShow(AccountCode()) Then
            RaiseEvent AccountChanged()
        End If
    End Sub
    Private Sub NewAcc_Click(sender As Object, e As EventArgs)
        ' Code 0 is passed here for a new account, where edit passes the selected code.
        If AddPersonForm.CustomShow(0) Then RaiseEvent AccountChanged()
    End Sub

    Private Sub Group_Click(sender As Object, e As EventArgs)
        Call GroupsForm.PersonGroupCustomShow()
    End Sub
    Private Sub ListHesab_Click(sender As Object, e As EventArgs) Handles ListHesab.Click
        If AccountCode() > 0 Then
            ' The second argument is True only for a menu click on ListHesab; a grid double-click
            ' or Enter passes the grid as sender, so it gets False.
            PersonDocDetailForm.CustomShow(AccountCode(), sender.Equals(ListHesab), "", "")
        End If
    End Sub

    Private Sub Delete_Click(sender As Object, e As EventArgs)
        Try
            If AccountCode() > 0 Then
                ' The account is loaded so its Title can go in the confirmation, which defaults to
                ' No.
                Dim pe As New PersonAccount(AccountCode(), 0L, False)
                If MyMsg.MyMsgBox(String.Format(My.Resources.DeleteThisAccount, pe.Title), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Critical, "", Nothing, "") = MsgBoxResult.Yes Then
                    pe.Delete()
                    RaiseEvent AccountChanged()
                End If
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub _Grid_DoubleClick(sender As Object, e As EventArgs) Handles _Grid.DoubleClick
        Me.ListHesab_Click(sender, Nothing)
    End Sub
    Private Sub MainMenuCtrl_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles MainMenuCtrl.ItemClicked

    End Sub

    Private Sub ContactForm_Click(sender As Object, e As EventArgs)
        If AccountCode() <= 0 Then Exit Sub
        Dim pe As New PersonAccount(AccountCode(), 0L, False)
        ' Nothing opens when the account has no linked contact.
        If pe.ContactId > 0 Then
            Dim CntF As New ContactCLS(pe.ContactId, True)
            Call CntF.ShowContact(AppVar.MainMIDIForm)
        End If

    End Sub

    Private Sub _Grid_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _Grid.KeyPress
        ' Enter reuses the double-click path to the account list.
        If e.KeyChar = vbCr Then
            _Grid_DoubleClick(sender, Nothing)
        End If
    End Sub

End Class
