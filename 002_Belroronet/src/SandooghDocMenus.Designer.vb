<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SandooghDocMenus
    Inherits System.ComponentModel.Component

    'Component overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SandooghDocMenus))
        Me.MainMenuCtrl = New System.Windows.Forms.MenuStrip()
        Me.PardakhtNaghd = New System.Windows.Forms.ToolStripMenuItem()
        Me.DaryaftNaghd = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenuCtrl.SuspendLayout()
        resources.ApplyResources(Me.MainMenuCtrl, "MainMenuCtrl")
        Me.MainMenuCtrl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PardakhtNaghd, Me.DaryaftNaghd})
        Me.MainMenuCtrl.Name = "MainMenuCtrl"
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
        Me.MainMenuCtrl.ResumeLayout(False)
        Me.MainMenuCtrl.PerformLayout()

    End Sub

    Friend WithEvents MainMenuCtrl As MenuStrip
    Friend WithEvents PardakhtNaghd As ToolStripMenuItem
    Friend WithEvents DaryaftNaghd As ToolStripMenuItem
End Class
