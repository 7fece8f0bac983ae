' Supplies a set of bank-document menu commands that can be moved into a host application's menu.
' Assigning DocMenu moves every item from MainMenuCtrl into the host item's dropdown. Each click
' asks the host for an account code through the GetAccountCode event and passes that code and the
' NonModalDocs flag to a DocTemplate method. DocChanged is raised only when that method returns
' True.
Imports System.ComponentModel

Public Class BankDocMenus
    Inherits System.ComponentModel.Component

    Public Shadows Event GetAccountCode(ByRef Code As Integer)
    Public Shadows Event DocChanged()
    Private _DocMenu As ToolStripMenuItem
    Private _Nonmodal As Boolean

    Public Property NonModalDocs() As Boolean
        Get
            Return _Nonmodal
        End Get
        Set(ByVal NonModal As Boolean)
            _Nonmodal = NonModal
        End Set
    End Property

    ''' <summary>
    ''' The handler sets the code through the ByRef argument. If no handler is attached, or the
    ''' handler leaves the argument unchanged, the result stays 0.
    ''' </summary>
    Private Function AccountCode() As Integer
        Dim C As Integer = 0
        RaiseEvent GetAccountCode(C)
        Return C
    End Function


    Property DocMenu As ToolStripMenuItem
        Get
            Return _DocMenu
        End Get
        Set(value As ToolStripMenuItem)
            _DocMenu = value
            If value Is Nothing Then Exit Property
            ' Skipping this step in the designer keeps the designer's menu from being emptied at
            ' design time.
            If Me.DesignMode Then Exit Property

            ' The upper bound is evaluated once, so the loop runs once for each original item. It
            ' always takes index 0 because each RemoveAt shifts the remaining items down.
            For I = 0 To Me.MainMenuCtrl.Items.Count - 1
                Dim It = Me.MainMenuCtrl.Items(0) : Me.MainMenuCtrl.Items.RemoveAt(0) : _DocMenu.DropDownItems.Add(It)
            Next
        End Set
    End Property

    Private Sub PardakhtNaghd_Click(sender As Object, e As EventArgs) Handles PardakhtNaghd.Click
        If DocTemplate.CashToBank(AccountCode(), _Nonmodal) Then
            RaiseEvent DocChanged()
        End If
    End Sub

    Private Sub DaryaftNaghd_Click(sender As Object, e As EventArgs) Handles DaryaftNaghd.Click
        If DocTemplate.BankToCash(AccountCode(), _Nonmodal) Then
            RaiseEvent DocChanged()
        End If
    End Sub

    Private Sub daryaftHavaleh_Click(sender As Object, e As EventArgs) Handles DaryaftHavaleh.Click
        If DocTemplate.PersonHavalehToBank(AccountCode(), 0, _Nonmodal) Then
            RaiseEvent DocChanged()
        End If
    End Sub

    Private Sub PardakhtCheck_Click(sender As Object, e As EventArgs) Handles Cost.Click
        If DocTemplate.CostToBank(AccountCode(), 0, _Nonmodal) Then
            RaiseEvent DocChanged()
        End If
    End Sub
End Class
