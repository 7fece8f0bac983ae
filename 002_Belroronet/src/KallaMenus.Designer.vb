Partial Class KallaMenus
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KallaMenus))
        Me.MainMenuCtrl = New System.Windows.Forms.MenuStrip()
        Me.AddAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupManager = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListHesab = New System.Windows.Forms.ToolStripMenuItem()
        Me.GoodCard = New System.Windows.Forms.ToolStripMenuItem()
        Me.PricingReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddToCheckList = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteFromCheckList = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuCtrl.SuspendLayout()
        '
        'MainMenuCtrl
        '
        Me.MainMenuCtrl.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenuCtrl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddAccount, Me.EditAccount, Me.DeleteAccount, Me.ToolStripSeparator1, Me.GroupManager, Me.ToolStripSeparator2, Me.ListHesab, Me.GoodCard, Me.PricingReport, Me.AddToCheckList, Me.DeleteFromCheckList})
        resources.ApplyResources(Me.MainMenuCtrl, "MainMenuCtrl")
        Me.MainMenuCtrl.Name = "MainMenuCtrl"
        '
        'AddAccount
        '
        Me.AddAccount.Name = "AddAccount"
        resources.ApplyResources(Me.AddAccount, "AddAccount")
        '
        'EditAccount
        '
        Me.EditAccount.Name = "EditAccount"
        resources.ApplyResources(Me.EditAccount, "EditAccount")
        '
        'DeleteAccount
        '
        Me.DeleteAccount.Name = "DeleteAccount"
        resources.ApplyResources(Me.DeleteAccount, "DeleteAccount")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'GroupManager
        '
        Me.GroupManager.Name = "GroupManager"
        resources.ApplyResources(Me.GroupManager, "GroupManager")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'ListHesab
        '
        Me.ListHesab.Name = "ListHesab"
        resources.ApplyResources(Me.ListHesab, "ListHesab")
        '
        'GoodCard
        '
        Me.GoodCard.Name = "GoodCard"
        resources.ApplyResources(Me.GoodCard, "GoodCard")
        '
        'PricingReport
        '
        Me.PricingReport.Name = "PricingReport"
        resources.ApplyResources(Me.PricingReport, "PricingReport")
        '
        'AddToCheckList
        '
        Me.AddToCheckList.Name = "AddToCheckList"
        resources.ApplyResources(Me.AddToCheckList, "AddToCheckList")
        '
        'DeleteFromCheckList
        '
        Me.DeleteFromCheckList.Name = "DeleteFromCheckList"
        resources.ApplyResources(Me.DeleteFromCheckList, "DeleteFromCheckList")
        Me.MainMenuCtrl.ResumeLayout(False)
        Me.MainMenuCtrl.PerformLayout()

    End Sub
    Friend WithEvents MainMenuCtrl As MenuStrip
    Friend WithEvents AddAccount As ToolStripMenuItem
    Friend WithEvents EditAccount As ToolStripMenuItem
    Friend WithEvents DeleteAccount As ToolStripMenuItem
    Friend WithEvents GroupManager As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ListHesab As ToolStripMenuItem
    Friend WithEvents PricingReport As ToolStripMenuItem
    Friend WithEvents GoodCard As ToolStripMenuItem
    Friend WithEvents AddToCheckList As ToolStripMenuItem
    Friend WithEvents DeleteFromCheckList As ToolStripMenuItem
End Class
