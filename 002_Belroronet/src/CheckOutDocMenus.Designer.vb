Partial Class CheckOutDocMenus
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
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CheckOutDocMenus))
        Me.MainMenuCtrl = New System.Windows.Forms.MenuStrip()
        Me.Pardakht = New Belroro.net.CustomMenu()
        Me.Pass = New Belroro.net.CustomMenu()
        Me.UnPass = New Belroro.net.CustomMenu()
        Me.Esterdad = New Belroro.net.CustomMenu()
        Me.EsterdadADV = New Belroro.net.CustomMenu()
        Me.MainMenuCtrl.SuspendLayout()
        resources.ApplyResources(Me.MainMenuCtrl, "MainMenuCtrl")
        Me.MainMenuCtrl.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenuCtrl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Pardakht, Me.Pass, Me.UnPass, Me.Esterdad, Me.EsterdadADV})
        Me.MainMenuCtrl.Name = "MainMenuCtrl"
        '
        'Pardakht
        '
        resources.ApplyResources(Me.Pardakht, "Pardakht")
        Me.Pardakht.Name = "Pardakht"
        '
        'Pass
        '
        resources.ApplyResources(Me.Pass, "Pass")
        Me.Pass.Name = "Pass"
        '
        'UnPass
        '
        resources.ApplyResources(Me.UnPass, "UnPass")
        Me.UnPass.Name = "UnPass"
        '
        'Esterdad
        '
        resources.ApplyResources(Me.Esterdad, "Esterdad")
        Me.Esterdad.Name = "Esterdad"
        '
        'EsterdadADV
        '
        resources.ApplyResources(Me.EsterdadADV, "EsterdadADV")
        Me.EsterdadADV.Name = "EsterdadADV"
        Me.MainMenuCtrl.ResumeLayout(False)
        Me.MainMenuCtrl.PerformLayout()

    End Sub

    Friend WithEvents MainMenuCtrl As MenuStrip
    Friend WithEvents Esterdad As Belroro.net.CustomMenu
    Friend WithEvents Pardakht As Belroro.net.CustomMenu
    Friend WithEvents Pass As Belroro.net.CustomMenu
    Friend WithEvents UnPass As Belroro.net.CustomMenu
    Friend WithEvents EsterdadADV As Belroro.net.CustomMenu
End Class
