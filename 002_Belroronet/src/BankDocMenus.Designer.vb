Imports System.ComponentModel

Partial Class BankDocMenus
    Inherits System.ComponentModel.Component

    <DebuggerNonUserCode()>
    Public Sub New(ByVal Container As IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <DebuggerNonUserCode()>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If (components IsNot Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    <DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BankDocMenus))
        Me.MainMenuCtrl = New System.Windows.Forms.MenuStrip()
        Me.PardakhtNaghd = New CustomMenu()
        Me.DaryaftHavaleh = New CustomMenu()
        Me.Cost = New CustomMenu()
        Me.DaryaftNaghd = New CustomMenu()
        Me.MainMenuCtrl.SuspendLayout()
        '
        'MainMenuCtrl
        '
        Me.MainMenuCtrl.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenuCtrl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PardakhtNaghd, Me.DaryaftHavaleh, Me.Cost, Me.DaryaftNaghd})
        resources.ApplyResources(Me.MainMenuCtrl, "MainMenuCtrl")
        Me.MainMenuCtrl.Name = "MainMenuCtrl"
        '
        'PardakhtNaghd
        '
        Me.PardakhtNaghd.Name = "PardakhtNaghd"
        resources.ApplyResources(Me.PardakhtNaghd, "PardakhtNaghd")
        '
        'DaryaftHavaleh
        '
        Me.DaryaftHavaleh.Name = "DaryaftHavaleh"
        resources.ApplyResources(Me.DaryaftHavaleh, "DaryaftHavaleh")
        '
        'Cost
        '
        Me.Cost.Name = "Cost"
        resources.ApplyResources(Me.Cost, "Cost")
        '
        'DaryaftNaghd
        '
        Me.DaryaftNaghd.Name = "DaryaftNaghd"
        resources.ApplyResources(Me.DaryaftNaghd, "DaryaftNaghd")
        Me.MainMenuCtrl.ResumeLayout(False)
        Me.MainMenuCtrl.PerformLayout()

    End Sub

    Friend WithEvents MainMenuCtrl As MenuStrip
    Friend WithEvents DaryaftNaghd As CustomMenu
    Friend WithEvents PardakhtNaghd As CustomMenu
    Friend WithEvents DaryaftHavaleh As CustomMenu
    Friend WithEvents Cost As CustomMenu
End Class
