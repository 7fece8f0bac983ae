Partial Class PersonDocMenus
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PersonDocMenus))
        Me.MainMenuCtrl = New System.Windows.Forms.MenuStrip()
        Me.PardakhtNaghd = New CustomMenu()
        Me.DaryaftNaghd = New CustomMenu()
        Me.PardakhtCheck = New CustomMenu()
        Me.DaryaftCheck = New CustomMenu()
        Me.DaryaftHavaleh = New CustomMenu()
        Me.PardakhtHavaleh = New CustomMenu()
        Me.EnteghalHesab = New CustomMenu()
        Me.KharjCheck = New CustomMenu()
        Me.PersonGroup = New CustomMenu()
        Me.MainMenuCtrl.SuspendLayout()
        resources.ApplyResources(Me.MainMenuCtrl, "MainMenuCtrl")
        Me.MainMenuCtrl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PardakhtNaghd, Me.DaryaftNaghd, Me.PardakhtCheck, Me.DaryaftCheck, Me.DaryaftHavaleh, Me.PardakhtHavaleh, Me.EnteghalHesab, Me.KharjCheck, Me.PersonGroup})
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
        'PersonGroup
        '
        resources.ApplyResources(Me.PersonGroup, "PersonGroup")
        Me.PersonGroup.Name = "PersonGroup"
        Me.MainMenuCtrl.ResumeLayout(False)
        Me.MainMenuCtrl.PerformLayout()

    End Sub

    Friend WithEvents MainMenuCtrl As MenuStrip
    Friend WithEvents PersonGroup As CustomMenu
    Friend WithEvents PardakhtNaghd As CustomMenu
    Friend WithEvents DaryaftNaghd As CustomMenu
    Friend WithEvents PardakhtCheck As CustomMenu
    Friend WithEvents DaryaftCheck As CustomMenu
    Friend WithEvents DaryaftHavaleh As CustomMenu
    Friend WithEvents EnteghalHesab As CustomMenu
    Friend WithEvents KharjCheck As CustomMenu
    Friend WithEvents PardakhtHavaleh As CustomMenu
End Class
