Partial Class PersonAccountMenus
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required to support the Windows Forms Component Designer
        Container.Add(Me)

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PersonAccountMenus))
        Me.MainMenuCtrl = New System.Windows.Forms.MenuStrip()
        Me.AddAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteAccount = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListHesab = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContactForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.BranchContactFRM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PersonCreditManageFRM = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiscountCardFrm = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuCtrl.SuspendLayout()
        resources.ApplyResources(Me.MainMenuCtrl, "MainMenuCtrl")
        Me.MainMenuCtrl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddAccount, Me.EditAccount, Me.DeleteAccount, Me.ToolStripSeparator1, Me.EditContact, Me.ToolStripSeparator2, Me.ListHesab, Me.ContactForm, Me.BranchContactFRM, Me.PersonCreditManageFRM, Me.DiscountCardFrm})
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
        'EditContact
        '
        resources.ApplyResources(Me.EditContact, "EditContact")
        Me.EditContact.Name = "EditContact"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ListHesab
        '
        resources.ApplyResources(Me.ListHesab, "ListHesab")
        Me.ListHesab.Name = "ListHesab"
        '
        'ContactForm
        '
        resources.ApplyResources(Me.ContactForm, "ContactForm")
        Me.ContactForm.Name = "ContactForm"
        '
        'BranchContactFRM
        '
        resources.ApplyResources(Me.BranchContactFRM, "BranchContactFRM")
        Me.BranchContactFRM.Name = "BranchContactFRM"
        '
        'PersonCreditManageFRM
        '
        resources.ApplyResources(Me.PersonCreditManageFRM, "PersonCreditManageFRM")
        Me.PersonCreditManageFRM.Name = "PersonCreditManageFRM"
        '
        'DiscountCardFrm
        '
        resources.ApplyResources(Me.DiscountCardFrm, "DiscountCardFrm")
        Me.DiscountCardFrm.Name = "DiscountCardFrm"
        Me.MainMenuCtrl.ResumeLayout(False)
        Me.MainMenuCtrl.PerformLayout()

    End Sub

    Friend WithEvents MainMenuCtrl As MenuStrip
    Friend WithEvents AddAccount As ToolStripMenuItem
    Friend WithEvents EditAccount As ToolStripMenuItem
    Friend WithEvents DeleteAccount As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ListHesab As ToolStripMenuItem
    Friend WithEvents ContactForm As ToolStripMenuItem
    Friend WithEvents EditContact As ToolStripMenuItem
    Friend WithEvents BranchContactFRM As ToolStripMenuItem
    Friend WithEvents PersonCreditManageFRM As ToolStripMenuItem
    Friend WithEvents DiscountCardFrm As System.Windows.Forms.ToolStripMenuItem
End Class
