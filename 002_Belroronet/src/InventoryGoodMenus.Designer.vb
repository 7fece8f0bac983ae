<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InventoryGoodMenus
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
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
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InventoryGoodMenus))
        Me.MainMenuCtrl = New System.Windows.Forms.MenuStrip()
        Me.ListHesab = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuCtrl.SuspendLayout()
        '
        'MainMenuCtrl
        '
        Me.MainMenuCtrl.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenuCtrl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListHesab})
        resources.ApplyResources(Me.MainMenuCtrl, "MainMenuCtrl")
        Me.MainMenuCtrl.Name = "MainMenuCtrl"
        '
        'ListHesab
        '
        Me.ListHesab.Name = "ListHesab"
        resources.ApplyResources(Me.ListHesab, "ListHesab")
        Me.MainMenuCtrl.ResumeLayout(False)
        Me.MainMenuCtrl.PerformLayout()

    End Sub

    Friend WithEvents MainMenuCtrl As MenuStrip
    Friend WithEvents ListHesab As ToolStripMenuItem
End Class
