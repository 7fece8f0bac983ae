' Shares one set of bank-account menu items (add, edit, delete, a separator and list) between a
' grid's right-click menu and a main-menu drop-down, and runs the matching account actions. The
' items start on an internal MenuStrip; setting Grid or MainMenu moves them out of it, so only the
' first target to be set receives them. The host supplies the current account through the
' GetAccountCode event and hears of edits through AccountChanged. Double-clicking the grid or
' pressing Enter in it opens the list action.
Option Compare Text

Imports System.Windows.Forms
Imports PelvaVel

Public Class BankAccountMenus
    Inherits System.ComponentModel.Component

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BankAccountMenus))
        Me.MainMenuCtrl = New System.Windows.Forms.MenuStrip()
        Me.AddAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListHesab = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuCtrl.SuspendLayout
        '
        'MainMenuCtrl
        '
        resources.ApplyResources(Me.MainMenuCtrl, "MainMenuCtrl")
        Me.MainMenuCtrl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddAccount, Me.EditAccount, Me.DeleteAccount, Me.ToolStripSeparator1, Me.ListHesab})
        Me.MainMenuCtrl.Name = "MainMenuCtrl"
        '
        'AddAccount
        '
        resources.ApplyResources(Me.AddAccount, "AddAccount")
        Me.AddAccount.Name = "AddAccount"
        '
        'EditAccount
        '
        resources.ApplyResources(Me.EditAccount, "EditAccount")
        Me.EditAccount.Name = "EditAccount"
        '
        'DeleteAccount
        '
        resources.ApplyResources(Me.DeleteAccount, "DeleteAccount")
        Me.DeleteAccount.Name = "DeleteAccount"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ListHesab
        '
        resources.ApplyResources(Me.ListHesab, "ListHesab")
        Me.ListHesab.Name = "ListHesab"
        Me.MainMenuCtrl.ResumeLayout(false)
        Me.MainMenuCtrl.PerformLayout

End Sub

    Friend WithEvents MainMenuCtrl As Windows.Forms.MenuStrip
    Friend WithEvents AddAccount As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditAccount As ToolStripMenuItem
    Friend WithEvents DeleteAccount As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ListHesab As ToolStripMenuItem

    ''' <summary>
    ''' The handler must write the selected account code into Code; it stays 0 if nobody answers,
    ''' and every action treats values below 1 as no selection.
    ''' </summary>
    Public Event GetAccountCode(ByRef Code As Integer)
    Public Event AccountChanged()
    Dim _MainMenu As ToolStripMenuItem
    WithEvents _Grid As DevExpress.XtraGrid.GridControl
    Public Property Grid As DevExpress.XtraGrid.GridControl
        Get
            Return _Grid
        End Get
        Set(value As DevExpress.XtraGrid.GridControl)
            _Grid = value
            If value Is Nothing Then Exit Property
            If DesignMode Then Exit Property
            ' Builds a fresh context menu and moves every item into it, so the grid's existing
            ' ContextMenuStrip is replaced.
            value.ContextMenuStrip = New ContextMenuStrip
            ' The count is taken before the loop because each pass removes item 0, which shrinks
            ' the collection until it is empty.
            Dim lenght = MainMenuCtrl.Items.Count
            For i As Integer = 1 To lenght
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : _Grid.ContextMenuStrip.Items.Add(It)
            Next

        End Set
    End Property

    Private Function AccountCode() As Integer
        ' Each call raises the event again, so a handler is asked once per call.
        Dim Code As Integer = 0
        RaiseEvent GetAccountCode(Code)
        Return Code
    End Function

    Public Property MainMenu As ToolStripMenuItem
        Get
            Return _MainMenu
        End Get
        Set(value As ToolStripMenuItem)
            _MainMenu = value
            If value Is Nothing Then Exit Property
            If DesignMode Then Exit Property 
            For i As Integer = 0 To MainMenuCtrl.Items.Count - 1
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : _MainMenu.DropDownItems.Add(It)
            Next

        End Set
    End Property

    Private Sub EditAcc_Click(sender As Object, e As EventArgs) Handles EditAccount.Click
        Dim Code As Integer = AccountCode()
        If Code < 1 Then Exit Sub
        Dim X= AddBankForm.CustomShow(Code)
        ' AccountChanged is raised only when the edit dialog reports success.
        If X Then RaiseEvent AccountChanged()
    End Sub
    Private Sub NewAcc_Click(sender As Object, e As EventArgs) Handles AddAccount.Click
        ' Passing 0 opens the dialog for a new account.
        If AddBankForm.CustomShow(0) Then RaiseEvent AccountChanged()
    End Sub
    Private Sub ListHesab_Click(sender As Object, e As EventArgs) Handles ListHesab.Click
        ' The Static variable keeps the last form returned by CustomShow across calls. When the
        ' call comes from the grid rather than the menu item, that form is passed back in; the
        ' menu item always passes Nothing.
        Static ld As BankDocDetailForm = Nothing
        Dim Frm As BankDocDetailForm = Nothing
        If AccountCode() < 1 Then Exit Sub
        If Not sender.Equals(ListHesab) Then
            Frm = ld
        End If
        ld = BankDocDetailForm.CustomShow(AccountCode(), Frm, "", "")
    End Sub

    Private Sub Delete_Click(sender As Object, e As EventArgs) Handles DeleteAccount.Click
        Try
            If AccountCode() < 1 Then Exit Sub
            Dim acc As New BankAccount(AccountCode())
            ' DefaultButton2 makes No the default, so pressing Enter does not delete.
            If MyMsg.MyMsgBox(String.Format(My.Resources.Resources.DeleteThisAccount, acc.Title), 
                   MsgBoxStyle.YesNo Or MsgBoxStyle.Critical Or MsgBoxStyle.DefaultButton2, "", Nothing, "") _
                 = MsgBoxResult.Yes Then
                acc.Delete()
                RaiseEvent AccountChanged()
            End If
        Catch ex As Exception
            ' Any failure while loading, confirming or deleting is reported here instead of
            ' reaching the caller.
            MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodInfo.GetCurrentMethod, ""))
        End Try
    End Sub
    Private Sub _Grid_DoubleClick(sender As Object, e As EventArgs) Handles _Grid.DoubleClick
        ListHesab_Click(sender, Nothing)
    End Sub

    Private Sub _Grid_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _Grid.KeyPress
        ' Enter in the grid follows the same path as a double-click.
        If e.KeyChar = vbCr Then _Grid_DoubleClick(sender, nothing)
    End Sub
End Class
