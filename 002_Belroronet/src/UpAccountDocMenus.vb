' A component holds eight designer-built menu items in MainMenuCtrl, which callers move into an
' existing menu's drop-down through DocMenu or into a new context menu through ContMenu or
' ContMenuWithList. Each item's click handler asks the host for the current account code through
' the GetAccountCode event. It passes that code and the NonModalDocs flag to a document-entry
' routine, and raises DocChanged when the routine returns True. Moving the items empties
' MainMenuCtrl, so a later DocMenu assignment or ContMenu call finds no items to move.
Imports PelvaVel

Public Class UpAccountDocMenus
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' MyClass.New runs InitializeComponent before the component is added to the container, so
        ' the menu items already exist when it is registered.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UpAccountDocMenus))
        Me.MainMenuCtrl = New System.Windows.Forms.MenuStrip()
        Me.PardakhtNaghd = New Belroro.net.CustomMenu()
        Me.DaryaftNaghd = New Belroro.net.CustomMenu()
        Me.PardakhtCheck = New Belroro.net.CustomMenu()
        Me.DaryaftCheck = New Belroro.net.CustomMenu()
        Me.DaryaftHavaleh = New Belroro.net.CustomMenu()
        Me.PardakhtHavaleh = New Belroro.net.CustomMenu()
        Me.EnteghalHesab = New Belroro.net.CustomMenu()
        Me.KharjCheck = New Belroro.net.CustomMenu()
        Me.MainMenuCtrl.SuspendLayout()
        resources.ApplyResources(Me.MainMenuCtrl, "MainMenuCtrl")
        Me.MainMenuCtrl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PardakhtNaghd, Me.DaryaftNaghd, Me.PardakhtCheck, Me.DaryaftCheck, Me.DaryaftHavaleh, Me.PardakhtHavaleh, Me.EnteghalHesab, Me.KharjCheck})
        Me.MainMenuCtrl.Name = "MainMenuCtrl"
        Me.MainMenuCtrl.Stretch = False
        '
        'PardakhtNaghd
        '
        resources.ApplyResources(Me.PardakhtNaghd, "PardakhtNaghd")
        Me.PardakhtNaghd.Name = "PardakhtNaghd"
        '
        'DaryaftNaghd
        '
        resources.ApplyResources(Me.DaryaftNaghd, "DaryaftNaghd")
        Me.DaryaftNaghd.Name = "DaryaftNaghd"
        '
        'PardakhtCheck
        '
        resources.ApplyResources(Me.PardakhtCheck, "PardakhtCheck")
        Me.PardakhtCheck.Name = "PardakhtCheck"
        '
        'DaryaftCheck
        '
        resources.ApplyResources(Me.DaryaftCheck, "DaryaftCheck")
        Me.DaryaftCheck.Name = "DaryaftCheck"
        '
        'DaryaftHavaleh
        '
        resources.ApplyResources(Me.DaryaftHavaleh, "DaryaftHavaleh")
        Me.DaryaftHavaleh.Name = "DaryaftHavaleh"
        '
        'PardakhtHavaleh
        '
        resources.ApplyResources(Me.PardakhtHavaleh, "PardakhtHavaleh")
        Me.PardakhtHavaleh.Name = "PardakhtHavaleh"
        '
        'EnteghalHesab
        '
        resources.ApplyResources(Me.EnteghalHesab, "EnteghalHesab")
        Me.EnteghalHesab.Name = "EnteghalHesab"
        '
        'KharjCheck
        '
        resources.ApplyResources(Me.KharjCheck, "KharjCheck")
        Me.KharjCheck.Name = "KharjCheck"
        '
        'UpAccountDocMenus
        '
        Me.MainMenuCtrl.ResumeLayout(False)
        Me.MainMenuCtrl.PerformLayout()

    End Sub

    Friend WithEvents MainMenuCtrl As MenuStrip
    Friend WithEvents PardakhtHavaleh As CustomMenu
    Friend WithEvents PardakhtNaghd As CustomMenu
    Friend WithEvents DaryaftNaghd As CustomMenu
    Friend WithEvents PardakhtCheck As CustomMenu
    Friend WithEvents DaryaftCheck As CustomMenu
    Friend WithEvents DaryaftHavaleh As CustomMenu
    Friend WithEvents EnteghalHesab As CustomMenu
    Friend WithEvents KharjCheck As CustomMenu

    ''' <summary>
    ''' 1400/10/19
    ''' </summary>
    Public Event GetAccountCode(ByRef Code As Integer)

    ''' <summary>
    ''' 1400/12/09 
    ''' </summary>
    Public Event DocChanged()

    ''' <summary>
    ''' 1400/10/19
    ''' </summary>
    Private Function AccountCode() As Integer
        ' Code starts at 0. If no handler is attached to GetAccountCode, or the handler leaves
        ' Code unchanged, AccountCode returns 0.
        Dim Code As Integer = Nothing
        RaiseEvent GetAccountCode(Code)
        Return Code
    End Function

    ''' <summary>
    ''' 1400/10/17
    ''' </summary>
    Private _DocMenu As ToolStripMenuItem
    Public Property DocMenu As ToolStripMenuItem
        Get
            Return _DocMenu
        End Get
        Set(value As ToolStripMenuItem)
            _DocMenu = value
            ' Assigning Nothing only clears the stored menu and moves no items.
            If value Is Nothing Then Exit Property

            ' At design time the items stay in MainMenuCtrl, so the designer still shows them
            ' there.
            If DesignMode Then Exit Property
            ' The count is read once and index 0 is always taken, so the items keep their order.
            ' For example, eight passes move PardakhtNaghd first and KharjCheck last.
            For I = 0 To MainMenuCtrl.Items.Count - 1
                Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : _DocMenu.DropDownItems.Add(It)
            Next

        End Set
    End Property

    ''' <summary>
    ''' 1400/12/09
    ''' </summary>
    Private _Nonmodal As Boolean
    Public Property NonModalDocs As Boolean
        Get
            Return _Nonmodal
        End Get
        Set(value As Boolean)
            _Nonmodal = value
        End Set
    End Property

    ''' <summary>
    ''' 1401/04/22
    ''' </summary>
    Public Function ContMenu() As System.Windows.Forms.ContextMenuStrip
        Dim ContextMenu As New ContextMenuStrip
        ' This uses the same move-from-front loop as DocMenu, so the returned menu takes the items
        ' and MainMenuCtrl is left empty.
        For I = 0 To MainMenuCtrl.Items.Count - 1
            Dim It = MainMenuCtrl.Items(0) : MainMenuCtrl.Items.RemoveAt(0) : ContextMenu.Items.Add(It)
        Next
        Return ContextMenu
    End Function
    ''' <summary>
    ''' 1401/04/22
    ''' </summary>
    Public Function ContMenuWithList() As ContextMenuStrip
        ' The two extra entries are added after the moved document items and a separator. Their
        ' text comes from resources, and they are wired to the handlers below.
        Dim ContextMenu As ContextMenuStrip = ContMenu()
        ContextMenu.Items.Add(New ToolStripSeparator)
        ContextMenu.Items.Add(My.Resources.FlexContextMenuPersonAccountList, Nothing, AddressOf ShowAccountList)
        ContextMenu.Items.Add(My.Resources.FlexContextMenuPersonAccountProperty, Nothing, AddressOf ShowAccountProperty)
        Return ContextMenu
    End Function
    Private Sub ShowAccountList(Sender As Object, E As EventArgs)
        ' AccountCode raises GetAccountCode at click time, so the account is looked up when the
        ' entry is clicked, not when the menu is built.
        AccountContextMenu.ShowAccountList(AccountCode)
    End Sub

    Private Sub ShowAccountProperty(Sender As Object, E As EventArgs)
        Try
            PropertyViewerFrm.CustomShow(PropertyViewCls.PersonPropertyData(New PersonAccount(AccountCode, 0L, False)))
        Catch ex As Exception
            ' Failures are reported through MyErrorMsgBox inside the handler, so they do not leave
            ' the click event.
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    Private Sub DaryaftNaghd_Click(sender As Object, e As EventArgs) Handles DaryaftNaghd.Click
        ' DaryaftNaghd passes AmountOut and PardakhtNaghd passes AmountIn. DocChanged is raised
        ' only when CashToPerson returns True.
        If CashToPerson(AccountCode, DocRowCls.AmountStatusEnum.AmountOut, NonModalDocs) Then
            RaiseEvent DocChanged()
        End If
    End Sub

    Private Sub PardakhtNaghd_Click(sender As Object, e As EventArgs) Handles PardakhtNaghd.Click
        If CashToPerson(AccountCode, DocRowCls.AmountStatusEnum.AmountIn, NonModalDocs) Then
            RaiseEvent DocChanged()
        End If
    End Sub

    Private Sub KharjCheck_Click(sender As Object, e As EventArgs) Handles KharjCheck.Click
        ' The third argument is a new one-element Integer array whose single value is 0.
        If CheckInOutToPerson(AccountCode, NonModalDocs, New Integer(0) {}) Then
            RaiseEvent DocChanged()
        End If
    End Sub

    Private Sub daryaftHavaleh_Click(sender As Object, e As EventArgs) Handles DaryaftHavaleh.Click
        ' The first argument is 0 and the account code goes second. PardakhtHavaleh below follows
        ' the same pattern.
        If PersonHavalehToBank(0, AccountCode, NonModalDocs) Then
            RaiseEvent DocChanged()
        End If
    End Sub

    Private Sub PardakhtHavaleh_Click(sender As Object, e As EventArgs) Handles PardakhtHavaleh.Click
        If BaskHavalehToPerson(0, AccountCode, NonModalDocs) Then
            RaiseEvent DocChanged()
        End If
    End Sub

    Private Sub enteghal_Click(sender As Object, e As EventArgs) Handles EnteghalHesab.Click
        If PersonToPerson(AccountCode, NonModalDocs) Then
            RaiseEvent DocChanged()
        End If
    End Sub

    Private Sub DaryaftCheck_Click(sender As Object, e As EventArgs) Handles DaryaftCheck.Click
        If CheckInFromPerson(AccountCode, NonModalDocs) Then
            RaiseEvent DocChanged()
        End If
    End Sub

    Private Sub PardakhtCheck_Click(sender As Object, e As EventArgs) Handles PardakhtCheck.Click
        ' CheckOutToPerson receives the account code, then 0, then the modal flag.
        If CheckOutToPerson(AccountCode, 0, NonModalDocs) Then
            RaiseEvent DocChanged()
        End If
    End Sub
End Class
