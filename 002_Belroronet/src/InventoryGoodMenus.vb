' Moves the menu items of MainMenuCtrl into a grid's context menu, a new ContextMenuStrip or a
' main-menu dropdown, and opens the inventory good report for an account code the host supplies.
' Items are moved, not copied, so the first of Grid, MainMenu or ContexMenu to run takes them all.
' The ListHesab click and a grid double-click open the same report.
Imports System.ComponentModel
Imports DevExpress.XtraGrid

Public Class InventoryGoodMenus
    Inherits Component

    Public Event GetAccountCode(ByRef Code As Integer)
    ''' <summary>
    ''' Starts at 0. A handler sets the code through the ByRef argument, so with no handler the
    ''' report gets 0.
    ''' </summary>
    Private Function AccountCode() As Integer
        Dim Code = 0
        RaiseEvent GetAccountCode(Code)
        Return Code
    End Function

    Public Event AccountChanged()

    Private _MainMenu As ToolStripMenuItem
    Private WithEvents _Grid As GridControl
    Public ReadOnly Property ContexMenu() As ContextMenuStrip
        Get
            Dim cm As New ContextMenuStrip
            ' Count is read once because each removal shrinks the list, and index 0 always holds
            ' the next item; for example, 3 items take 3 passes.
            Dim Count = MainMenuCtrl.Items.Count
            For i = 1 To Count
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : cm.Items.Add(It)
            Next
            Return cm
        End Get
    End Property
    Public Property Grid() As GridControl
        Get
            Return _Grid
        End Get
        Set(ByVal value As GridControl)
            _Grid = value
            If value Is Nothing Then Exit Property
            'اگر محیط طراحی فرم باشد وارد نشود
            If DesignMode Then Exit Property
            ' Replaces any context menu the grid already had.
            value.ContextMenuStrip = New ContextMenuStrip
            Dim Count = MainMenuCtrl.Items.Count
            For i = 1 To Count
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : _Grid.ContextMenuStrip.Items.Add(It)
            Next
        End Set
    End Property

    Public Property MainMenu() As ToolStripMenuItem
        Get
            Return _MainMenu
        End Get
        Set(ByVal value As ToolStripMenuItem)
            _MainMenu = value
            If value Is Nothing Then Exit Property
            'اگر محیط طراحی فرم باشد وارد نشود
            If DesignMode Then Exit Property
            For i = 0 To MainMenuCtrl.Items.Count - 1
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : _MainMenu.DropDownItems.Add(It)
            Next
        End Set
    End Property

    Private Sub ListHesab_Click(sender As Object, e As EventArgs) Handles ListHesab.Click
        Try
            ' Slot 0 holds "GoodCode" and slot 1 holds the account code, and the pair is passed to
            ' CustomShow.
            Dim RepParams(1) As Object
            RepParams(0) = "GoodCode"
            RepParams(1) = AccountCode()
            Dim des = New GridInfosManager("InventoryGoodReport", Nothing).DefaultGridInfo()
            GeneralReportForm.CustomShow(des, RepParams)
        Catch ex As Exception
            ' Errors are shown in a message box and are not rethrown.
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try

    End Sub

    Private Sub _Grid_DoubleClick(sender As Object, e As EventArgs) Handles _Grid.DoubleClick
        ListHesab_Click(sender, Nothing)
    End Sub
End Class
