<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarcodeFrm
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BarcodeFrm))
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GoodCmbEditor = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.ColorCmbEditor = New Belroro.net.RepositoryComboBox()
        Me.SizeCmbEditor = New Belroro.net.RepositoryComboBox()
        Me.PrintBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.SaveBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.GridLayoutManagerCTRL1 = New Belroro.net.GridLayoutManagerCTRL()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.RestoreInvoiceBtn = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColorCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SizeCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainGrid
        '
        resources.ApplyResources(Me.MainGrid, "MainGrid")
        Me.MainGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.GoodCmbEditor, Me.ColorCmbEditor, Me.SizeCmbEditor})
        Me.MainGrid.TabStop = False
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        Me.MainGridView.DetailHeight = 458
        Me.MainGridView.FixedLineWidth = 3
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsMenu.EnableColumnMenu = False
        Me.MainGridView.OptionsMenu.EnableFooterMenu = False
        Me.MainGridView.OptionsMenu.EnableGroupPanelMenu = False
        Me.MainGridView.OptionsNavigation.UseTabKey = False
        Me.MainGridView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.MainGridView.OptionsView.ShowDetailButtons = False
        Me.MainGridView.OptionsView.ShowGroupPanel = False
        Me.MainGridView.PaintStyleName = "Skin"
        '
        'GoodCmbEditor
        '
        Me.GoodCmbEditor.Appearance.BackColor = CType(resources.GetObject("GoodCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.GoodCmbEditor.Appearance.Options.UseBackColor = True
        Me.GoodCmbEditor.Appearance.Options.UseTextOptions = True
        Me.GoodCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GoodCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GoodCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GoodCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.GoodCmbEditor.DisplayMember = "Title"
        Me.GoodCmbEditor.Name = "GoodCmbEditor"
        resources.ApplyResources(Me.GoodCmbEditor, "GoodCmbEditor")
        Me.GoodCmbEditor.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.GoodCmbEditor.ValueMember = "GoodSyscode"
        '
        'ColorCmbEditor
        '
        Me.ColorCmbEditor.Appearance.BackColor = CType(resources.GetObject("ColorCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.ColorCmbEditor.Appearance.Options.UseBackColor = True
        Me.ColorCmbEditor.Appearance.Options.UseTextOptions = True
        Me.ColorCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColorCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.ColorCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColorCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("ColorCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.ColorCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.ColorCmbEditor.Name = "ColorCmbEditor"
        '
        'SizeCmbEditor
        '
        Me.SizeCmbEditor.Appearance.BackColor = CType(resources.GetObject("SizeCmbEditor.Appearance.BackColor"), System.Drawing.Color)
        Me.SizeCmbEditor.Appearance.Options.UseBackColor = True
        Me.SizeCmbEditor.Appearance.Options.UseTextOptions = True
        Me.SizeCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SizeCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.SizeCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SizeCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SizeCmbEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SizeCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.SizeCmbEditor.Name = "SizeCmbEditor"
        '
        'PrintBtn
        '
        resources.ApplyResources(Me.PrintBtn, "PrintBtn")
        Me.PrintBtn.ImageOptions.Image = CType(resources.GetObject("PrintBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.PrintBtn.Name = "PrintBtn"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'SaveBtn
        '
        resources.ApplyResources(Me.SaveBtn, "SaveBtn")
        Me.SaveBtn.ImageOptions.Image = My.Resources.save_share
        Me.SaveBtn.Name = "SaveBtn"
        '
        'GridLayoutManagerCTRL1
        '
        resources.ApplyResources(Me.GridLayoutManagerCTRL1, "GridLayoutManagerCTRL1")
        Me.GridLayoutManagerCTRL1.BackColor = System.Drawing.Color.Transparent
        Me.GridLayoutManagerCTRL1.GL = Nothing
        Me.GridLayoutManagerCTRL1.GridControl = Me.MainGrid
        Me.GridLayoutManagerCTRL1.GridInfoObject = Nothing
        Me.GridLayoutManagerCTRL1.GridLayoutMenu = Nothing
        Me.GridLayoutManagerCTRL1.GridMenuEnable = True
        Me.GridLayoutManagerCTRL1.GridMenuVisible = True
        Me.GridLayoutManagerCTRL1.GridView = Me.MainGridView
        Me.GridLayoutManagerCTRL1.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRL1.Name = "GridLayoutManagerCTRL1"
        Me.GridLayoutManagerCTRL1.NoAutoRowNo = False
        Me.GridLayoutManagerCTRL1.PrintMenu = Nothing
        Me.GridLayoutManagerCTRL1.PrintMenuVisible = True
        Me.GridLayoutManagerCTRL1.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRL1.RefreshMenuVisible = True
        Me.GridLayoutManagerCTRL1.RP = Nothing
        Me.GridLayoutManagerCTRL1.SearchMenuVisible = False
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.ImageOptions.Image = My.Resources._exit
        Me.CancelBtn.Name = "CancelBtn"
        '
        'RestoreInvoiceBtn
        '
        resources.ApplyResources(Me.RestoreInvoiceBtn, "RestoreInvoiceBtn")
        Me.RestoreInvoiceBtn.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.RestoreInvoiceBtn.Name = "RestoreInvoiceBtn"
        '
        'BarcodeFrm
        '
        Me.Appearance.Options.UseFont = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.RestoreInvoiceBtn)
        Me.Controls.Add(Me.PrintBtn)
        Me.Controls.Add(Me.GridLayoutManagerCTRL1)
        Me.Controls.Add(Me.SaveBtn)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.MainGrid)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BarcodeFrm"
        Me.ShowInTaskbar = False
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColorCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SizeCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PrintBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents SaveBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GoodCmbEditor As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridLayoutManagerCTRL1 As Belroro.net.GridLayoutManagerCTRL
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RestoreInvoiceBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ColorCmbEditor As RepositoryComboBox
    Friend WithEvents SizeCmbEditor As RepositoryComboBox
End Class
