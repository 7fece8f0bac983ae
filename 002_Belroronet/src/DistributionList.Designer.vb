<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DistributionList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DistributionList))
        Me.GridLayoutManagerCTRL1 = New Belroro.net.GridLayoutManagerCTRL()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridLayoutMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu1 = New Belroro.net.CustomMenuStrip()
        Me.ویرایشToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.معکوسکردنانتخابهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.حذفموقتانتخابهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.کپیدرحافظهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.قابلتغییرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.عملیاتاسنادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.DateGridCustomiser1 = New Belroro.net.DateGridCustomiser(Me.components)
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menu1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridLayoutManagerCTRL1
        '
        resources.ApplyResources(Me.GridLayoutManagerCTRL1, "GridLayoutManagerCTRL1")
        Me.GridLayoutManagerCTRL1.BackColor = System.Drawing.Color.Transparent
        Me.GridLayoutManagerCTRL1.GL = Nothing
        Me.GridLayoutManagerCTRL1.GridControl = Me.MainGrid
        Me.GridLayoutManagerCTRL1.GridInfoObject = Nothing
        Me.GridLayoutManagerCTRL1.GridLayoutMenu = Me.GridLayoutMenu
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
        Me.GridLayoutManagerCTRL1.SearchMenuVisible = True
        '
        'MainGrid
        '
        resources.ApplyResources(Me.MainGrid, "MainGrid")
        '
        '
        '
        Me.MainGrid.EmbeddedNavigator.AccessibleDescription = resources.GetString("MainGrid.EmbeddedNavigator.AccessibleDescription")
        Me.MainGrid.EmbeddedNavigator.AccessibleName = resources.GetString("MainGrid.EmbeddedNavigator.AccessibleName")
        Me.MainGrid.EmbeddedNavigator.AllowHtmlTextInToolTip = CType(resources.GetObject("MainGrid.EmbeddedNavigator.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.MainGrid.EmbeddedNavigator.Anchor = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.MainGrid.EmbeddedNavigator.BackgroundImage = CType(resources.GetObject("MainGrid.EmbeddedNavigator.BackgroundImage"), System.Drawing.Image)
        Me.MainGrid.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("MainGrid.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.MainGrid.EmbeddedNavigator.ImeMode = CType(resources.GetObject("MainGrid.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.MainGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.MainGrid.EmbeddedNavigator.MaximumSize = CType(resources.GetObject("MainGrid.EmbeddedNavigator.MaximumSize"), System.Drawing.Size)
        Me.MainGrid.EmbeddedNavigator.TextLocation = CType(resources.GetObject("MainGrid.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.MainGrid.EmbeddedNavigator.ToolTip = resources.GetString("MainGrid.EmbeddedNavigator.ToolTip")
        Me.MainGrid.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("MainGrid.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.MainGrid.EmbeddedNavigator.ToolTipTitle = resources.GetString("MainGrid.EmbeddedNavigator.ToolTipTitle")
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        resources.ApplyResources(Me.MainGridView, "MainGridView")
        Me.MainGridView.DetailHeight = 431
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsFilter.UseNewCustomFilterDialog = True
        Me.MainGridView.OptionsSelection.MultiSelect = True
        '
        'GridLayoutMenu
        '
        resources.ApplyResources(Me.GridLayoutMenu, "GridLayoutMenu")
        Me.GridLayoutMenu.Name = "GridLayoutMenu"
        '
        'Menu1
        '
        resources.ApplyResources(Me.Menu1, "Menu1")
        Me.Menu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ویرایشToolStripMenuItem, Me.ToolStripMenuItem5, Me.عملیاتاسنادToolStripMenuItem})
        Me.Menu1.Name = "Menu1"
        '
        'ویرایشToolStripMenuItem
        '
        resources.ApplyResources(Me.ویرایشToolStripMenuItem, "ویرایشToolStripMenuItem")
        Me.ویرایشToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.معکوسکردنانتخابهاToolStripMenuItem, Me.حذفموقتانتخابهاToolStripMenuItem, Me.کپیدرحافظهToolStripMenuItem, Me.ToolStripSeparator1, Me.SaveMenu, Me.قابلتغییرToolStripMenuItem, Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem})
        Me.ویرایشToolStripMenuItem.Name = "ویرایشToolStripMenuItem"
        '
        'معکوسکردنانتخابهاToolStripMenuItem
        '
        resources.ApplyResources(Me.معکوسکردنانتخابهاToolStripMenuItem, "معکوسکردنانتخابهاToolStripMenuItem")
        Me.معکوسکردنانتخابهاToolStripMenuItem.Name = "معکوسکردنانتخابهاToolStripMenuItem"
        '
        'حذفموقتانتخابهاToolStripMenuItem
        '
        resources.ApplyResources(Me.حذفموقتانتخابهاToolStripMenuItem, "حذفموقتانتخابهاToolStripMenuItem")
        Me.حذفموقتانتخابهاToolStripMenuItem.Name = "حذفموقتانتخابهاToolStripMenuItem"
        '
        'کپیدرحافظهToolStripMenuItem
        '
        resources.ApplyResources(Me.کپیدرحافظهToolStripMenuItem, "کپیدرحافظهToolStripMenuItem")
        Me.کپیدرحافظهToolStripMenuItem.Name = "کپیدرحافظهToolStripMenuItem"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'SaveMenu
        '
        resources.ApplyResources(Me.SaveMenu, "SaveMenu")
        Me.SaveMenu.Name = "SaveMenu"
        '
        'قابلتغییرToolStripMenuItem
        '
        resources.ApplyResources(Me.قابلتغییرToolStripMenuItem, "قابلتغییرToolStripMenuItem")
        Me.قابلتغییرToolStripMenuItem.Name = "قابلتغییرToolStripMenuItem"
        '
        'نوشتاطلاعاتجمعیدرستونToolStripMenuItem
        '
        resources.ApplyResources(Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem, "نوشتاطلاعاتجمعیدرستونToolStripMenuItem")
        Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Name = "نوشتاطلاعاتجمعیدرستونToolStripMenuItem"
        '
        'ToolStripMenuItem5
        '
        resources.ApplyResources(Me.ToolStripMenuItem5, "ToolStripMenuItem5")
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GridLayoutMenu})
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        '
        'عملیاتاسنادToolStripMenuItem
        '
        resources.ApplyResources(Me.عملیاتاسنادToolStripMenuItem, "عملیاتاسنادToolStripMenuItem")
        Me.عملیاتاسنادToolStripMenuItem.Name = "عملیاتاسنادToolStripMenuItem"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'DateGridCustomiser1
        '
        Me.DateGridCustomiser1.Grid = Me.MainGridView
        '
        'PanelControl1
        '
        resources.ApplyResources(Me.PanelControl1, "PanelControl1")
        Me.PanelControl1.Controls.Add(Me.MainGrid)
        Me.PanelControl1.Name = "PanelControl1"
        '
        'LayoutControl1
        '
        resources.ApplyResources(Me.LayoutControl1, "LayoutControl1")
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontSizeDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontSizeDelta"), Integer)
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontStyleDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.GradientMode = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.Image = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.Image"), System.Drawing.Image)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.FontSizeDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.FontSizeDelta"), Integer)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.FontStyleDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.GradientMode = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.Image = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.Image"), System.Drawing.Image)
        Me.LayoutControl1.Controls.Add(Me.GridLayoutManagerCTRL1)
        Me.LayoutControl1.Controls.Add(Me.PanelControl1)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontSizeDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontSizeDelta"), Integer)
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontStyleDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.GradientMode = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.Image = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.Image"), System.Drawing.Image)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.FontSizeDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.FontSizeDelta"), Integer)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.FontStyleDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.BackgroundImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.BackgroundImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.BackgroundImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.BackgroundImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.CaptionImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.CaptionImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.CaptionImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.ContentImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.ContentImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.ContentImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.ContentImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(790, 469)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.Control = Me.PanelControl1
        Me.LayoutControlItem1.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem1.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem1.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 36)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(770, 413)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        resources.ApplyResources(Me.LayoutControlItem2, "LayoutControlItem2")
        Me.LayoutControlItem2.Control = Me.GridLayoutManagerCTRL1
        Me.LayoutControlItem2.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem2.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem2.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(770, 36)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'DistributionList
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.Menu1)
        Me.MaximizeBox = False
        Me.Name = "DistributionList"
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menu1.ResumeLayout(False)
        Me.Menu1.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GridLayoutManagerCTRL1 As GridLayoutManagerCTRL
    Friend WithEvents Menu1 As CustomMenuStrip
    Friend WithEvents ویرایشToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents معکوسکردنانتخابهاToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents حذفموقتانتخابهاToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents کپیدرحافظهToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents GridLayoutMenu As ToolStripMenuItem
    Friend WithEvents عملیاتاسنادToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents SaveMenu As ToolStripMenuItem
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents قابلتغییرToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents نوشتاطلاعاتجمعیدرستونToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DateGridCustomiser1 As DateGridCustomiser
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
End Class
