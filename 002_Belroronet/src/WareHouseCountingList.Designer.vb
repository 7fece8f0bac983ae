<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class WareHouseCountingList
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WareHouseCountingList))
        Me.GridLayoutManagerCTRL1 = New GridLayoutManagerCTRL()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridLayoutMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu1 = New CustomMenuStrip()
        Me.ویرایشToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.معکوسکردنانتخابهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.حذفموقتانتخابهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.کپیدرحافظهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.بایگانیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.قابلتغییرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.عملیاتاسنادToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.DateGridCustomiser1 = New DateGridCustomiser(Me.components)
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
        Me.GridLayoutManagerCTRL1.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRL1.Name = "GridLayoutManagerCTRL1"
        Me.GridLayoutManagerCTRL1.NoAutoRowNo = False
        Me.GridLayoutManagerCTRL1.PrintMenu = Nothing
        Me.GridLayoutManagerCTRL1.PrintMenuVisible = True
        Me.GridLayoutManagerCTRL1.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRL1.RefreshMenuVisible = True
        Me.GridLayoutManagerCTRL1.RP = Nothing
        Me.GridLayoutManagerCTRL1.SearchMenuVisible = True
        '
        'MainGrid
        '
        resources.ApplyResources(Me.MainGrid, "MainGrid")
        Me.MainGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        Me.MainGridView.DetailHeight = 431
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsFilter.UseNewCustomFilterDialog = True
        Me.MainGridView.OptionsSelection.MultiSelect = True
        '
        'GridLayoutMenu
        '
        Me.GridLayoutMenu.Name = "GridLayoutMenu"
        resources.ApplyResources(Me.GridLayoutMenu, "GridLayoutMenu")
        '
        'Menu1
        '
        Me.Menu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ویرایشToolStripMenuItem, Me.ToolStripMenuItem5, Me.عملیاتاسنادToolStripMenuItem})
        resources.ApplyResources(Me.Menu1, "Menu1")
        Me.Menu1.Name = "Menu1"
        '
        'ویرایشToolStripMenuItem
        '
        Me.ویرایشToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.معکوسکردنانتخابهاToolStripMenuItem, Me.حذفموقتانتخابهاToolStripMenuItem, Me.کپیدرحافظهToolStripMenuItem, Me.ToolStripSeparator1, Me.بایگانیToolStripMenuItem, Me.SaveMenu, Me.قابلتغییرToolStripMenuItem, Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem})
        Me.ویرایشToolStripMenuItem.Name = "ویرایشToolStripMenuItem"
        resources.ApplyResources(Me.ویرایشToolStripMenuItem, "ویرایشToolStripMenuItem")
        '
        'معکوسکردنانتخابهاToolStripMenuItem
        '
        Me.معکوسکردنانتخابهاToolStripMenuItem.Name = "معکوسکردنانتخابهاToolStripMenuItem"
        resources.ApplyResources(Me.معکوسکردنانتخابهاToolStripMenuItem, "معکوسکردنانتخابهاToolStripMenuItem")
        '
        'حذفموقتانتخابهاToolStripMenuItem
        '
        Me.حذفموقتانتخابهاToolStripMenuItem.Name = "حذفموقتانتخابهاToolStripMenuItem"
        resources.ApplyResources(Me.حذفموقتانتخابهاToolStripMenuItem, "حذفموقتانتخابهاToolStripMenuItem")
        '
        'کپیدرحافظهToolStripMenuItem
        '
        Me.کپیدرحافظهToolStripMenuItem.Name = "کپیدرحافظهToolStripMenuItem"
        resources.ApplyResources(Me.کپیدرحافظهToolStripMenuItem, "کپیدرحافظهToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'بایگانیToolStripMenuItem
        '
        Me.بایگانیToolStripMenuItem.Name = "بایگانیToolStripMenuItem"
        resources.ApplyResources(Me.بایگانیToolStripMenuItem, "بایگانیToolStripMenuItem")
        '
        'SaveMenu
        '
        Me.SaveMenu.Name = "SaveMenu"
        resources.ApplyResources(Me.SaveMenu, "SaveMenu")
        '
        'قابلتغییرToolStripMenuItem
        '
        Me.قابلتغییرToolStripMenuItem.Name = "قابلتغییرToolStripMenuItem"
        resources.ApplyResources(Me.قابلتغییرToolStripMenuItem, "قابلتغییرToolStripMenuItem")
        '
        'نوشتاطلاعاتجمعیدرستونToolStripMenuItem
        '
        Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Name = "نوشتاطلاعاتجمعیدرستونToolStripMenuItem"
        resources.ApplyResources(Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem, "نوشتاطلاعاتجمعیدرستونToolStripMenuItem")
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GridLayoutMenu})
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        resources.ApplyResources(Me.ToolStripMenuItem5, "ToolStripMenuItem5")
        '
        'عملیاتاسنادToolStripMenuItem
        '
        Me.عملیاتاسنادToolStripMenuItem.Name = "عملیاتاسنادToolStripMenuItem"
        resources.ApplyResources(Me.عملیاتاسنادToolStripMenuItem, "عملیاتاسنادToolStripMenuItem")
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
        Me.PanelControl1.Controls.Add(Me.MainGrid)
        resources.ApplyResources(Me.PanelControl1, "PanelControl1")
        Me.PanelControl1.Name = "PanelControl1"
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.GridLayoutManagerCTRL1)
        Me.LayoutControl1.Controls.Add(Me.PanelControl1)
        resources.ApplyResources(Me.LayoutControl1, "LayoutControl1")
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(790, 469)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.PanelControl1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 36)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(770, 413)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.GridLayoutManagerCTRL1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(770, 36)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'WareHouseCountingList
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.Menu1)
        Me.MaximizeBox = False
        Me.Name = "WareHouseCountingList"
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
    Friend WithEvents بایگانیToolStripMenuItem As ToolStripMenuItem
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
