<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InventoryListForm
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
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.GridLayoutManagerCTRL1 = New Belroro.net.GridLayoutManagerCTRL()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridLayoutMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu1 = New Belroro.net.CustomMenuStrip()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.چاپفاکتورهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.چاپحوالهانبارToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ویرایشToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.معکوسکردنانتخابهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.حذفموقتانتخابهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.کپیدرحافظهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.تنظیمتاریخToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.درجتاریختحویلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.درجتاریخبارگیریToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بایگانیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.GridLayoutManagerCTRL1.BackColor = System.Drawing.Color.Transparent
        Me.GridLayoutManagerCTRL1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GridLayoutManagerCTRL1.GL = Nothing
        Me.GridLayoutManagerCTRL1.GridControl = Me.MainGrid
        Me.GridLayoutManagerCTRL1.GridInfoObject = Nothing
        Me.GridLayoutManagerCTRL1.GridLayoutMenu = Me.GridLayoutMenu
        Me.GridLayoutManagerCTRL1.GridMenuEnable = True
        Me.GridLayoutManagerCTRL1.GridMenuVisible = True
        Me.GridLayoutManagerCTRL1.GridView = Me.MainGridView
        Me.GridLayoutManagerCTRL1.Location = New System.Drawing.Point(12, 12)
        Me.GridLayoutManagerCTRL1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GridLayoutManagerCTRL1.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRL1.Name = "GridLayoutManagerCTRL1"
        Me.GridLayoutManagerCTRL1.NoAutoRowNo = False
        Me.GridLayoutManagerCTRL1.PrintMenu = Nothing
        Me.GridLayoutManagerCTRL1.PrintMenuVisible = True
        Me.GridLayoutManagerCTRL1.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRL1.RefreshMenuVisible = True
        Me.GridLayoutManagerCTRL1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GridLayoutManagerCTRL1.RP = Nothing
        Me.GridLayoutManagerCTRL1.SearchMenuVisible = True
        Me.GridLayoutManagerCTRL1.Size = New System.Drawing.Size(912, 29)
        Me.GridLayoutManagerCTRL1.TabIndex = 5
        '
        'MainGrid
        '
        Me.MainGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GridLevelNode1.RelationName = "Level1"
        Me.MainGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.MainGrid.Location = New System.Drawing.Point(2, 2)
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.Size = New System.Drawing.Size(908, 355)
        Me.MainGrid.TabIndex = 7
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsFilter.UseNewCustomFilterDialog = True
        Me.MainGridView.OptionsSelection.MultiSelect = True
        '
        'GridLayoutMenu
        '
        Me.GridLayoutMenu.Name = "GridLayoutMenu"
        Me.GridLayoutMenu.Size = New System.Drawing.Size(181, 26)
        Me.GridLayoutMenu.Text = "طرح های جدول"
        '
        'Menu1
        '
        Me.Menu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ویرایشToolStripMenuItem, Me.ToolStripMenuItem5, Me.عملیاتاسنادToolStripMenuItem})
        Me.Menu1.Location = New System.Drawing.Point(0, 0)
        Me.Menu1.MdiWindowListItem = Me.ToolStripMenuItem3
        Me.Menu1.Name = "Menu1"
        Me.Menu1.Size = New System.Drawing.Size(936, 28)
        Me.Menu1.TabIndex = 6
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.چاپفاکتورهاToolStripMenuItem, Me.چاپحوالهانبارToolStripMenuItem})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(72, 24)
        Me.ToolStripMenuItem3.Text = "گزینه ها"
        '
        'چاپفاکتورهاToolStripMenuItem
        '
        Me.چاپفاکتورهاToolStripMenuItem.Name = "چاپفاکتورهاToolStripMenuItem"
        Me.چاپفاکتورهاToolStripMenuItem.Size = New System.Drawing.Size(177, 26)
        Me.چاپفاکتورهاToolStripMenuItem.Text = "چاپ فاکتور ها"
        '
        'چاپحوالهانبارToolStripMenuItem
        '
        Me.چاپحوالهانبارToolStripMenuItem.Name = "چاپحوالهانبارToolStripMenuItem"
        Me.چاپحوالهانبارToolStripMenuItem.Size = New System.Drawing.Size(177, 26)
        Me.چاپحوالهانبارToolStripMenuItem.Text = "چاپ حواله انبار"
        '
        'ویرایشToolStripMenuItem
        '
        Me.ویرایشToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.معکوسکردنانتخابهاToolStripMenuItem, Me.حذفموقتانتخابهاToolStripMenuItem, Me.کپیدرحافظهToolStripMenuItem, Me.ToolStripSeparator1, Me.تنظیمتاریخToolStripMenuItem, Me.درجتاریختحویلToolStripMenuItem, Me.درجتاریخبارگیریToolStripMenuItem, Me.بایگانیToolStripMenuItem, Me.SaveMenu, Me.قابلتغییرToolStripMenuItem, Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem})
        Me.ویرایشToolStripMenuItem.Name = "ویرایشToolStripMenuItem"
        Me.ویرایشToolStripMenuItem.Size = New System.Drawing.Size(67, 24)
        Me.ویرایشToolStripMenuItem.Text = "ویرایش"
        '
        'معکوسکردنانتخابهاToolStripMenuItem
        '
        Me.معکوسکردنانتخابهاToolStripMenuItem.Name = "معکوسکردنانتخابهاToolStripMenuItem"
        Me.معکوسکردنانتخابهاToolStripMenuItem.Size = New System.Drawing.Size(283, 26)
        Me.معکوسکردنانتخابهاToolStripMenuItem.Text = "معکوس کردن انتخابها"
        '
        'حذفموقتانتخابهاToolStripMenuItem
        '
        Me.حذفموقتانتخابهاToolStripMenuItem.Name = "حذفموقتانتخابهاToolStripMenuItem"
        Me.حذفموقتانتخابهاToolStripMenuItem.Size = New System.Drawing.Size(283, 26)
        Me.حذفموقتانتخابهاToolStripMenuItem.Text = "حذف موقت انتخابها"
        '
        'کپیدرحافظهToolStripMenuItem
        '
        Me.کپیدرحافظهToolStripMenuItem.Name = "کپیدرحافظهToolStripMenuItem"
        Me.کپیدرحافظهToolStripMenuItem.Size = New System.Drawing.Size(283, 26)
        Me.کپیدرحافظهToolStripMenuItem.Text = "کپی در حافظه"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(280, 6)
        '
        'تنظیمتاریخToolStripMenuItem
        '
        Me.تنظیمتاریخToolStripMenuItem.Name = "تنظیمتاریخToolStripMenuItem"
        Me.تنظیمتاریخToolStripMenuItem.Size = New System.Drawing.Size(283, 26)
        Me.تنظیمتاریخToolStripMenuItem.Text = "درج تاریخ سررسید"
        Me.تنظیمتاریخToolStripMenuItem.Visible = False
        '
        'درجتاریختحویلToolStripMenuItem
        '
        Me.درجتاریختحویلToolStripMenuItem.Name = "درجتاریختحویلToolStripMenuItem"
        Me.درجتاریختحویلToolStripMenuItem.Size = New System.Drawing.Size(283, 26)
        Me.درجتاریختحویلToolStripMenuItem.Text = "درج تاریخ تحویل"
        Me.درجتاریختحویلToolStripMenuItem.Visible = False
        '
        'درجتاریخبارگیریToolStripMenuItem
        '
        Me.درجتاریخبارگیریToolStripMenuItem.Name = "درجتاریخبارگیریToolStripMenuItem"
        Me.درجتاریخبارگیریToolStripMenuItem.Size = New System.Drawing.Size(283, 26)
        Me.درجتاریخبارگیریToolStripMenuItem.Text = "درج تاریخ بارگیری"
        Me.درجتاریخبارگیریToolStripMenuItem.Visible = False
        '
        'بایگانیToolStripMenuItem
        '
        Me.بایگانیToolStripMenuItem.Name = "بایگانیToolStripMenuItem"
        Me.بایگانیToolStripMenuItem.Size = New System.Drawing.Size(283, 26)
        Me.بایگانیToolStripMenuItem.Text = "بایگانی"
        Me.بایگانیToolStripMenuItem.Visible = False
        '
        'SaveMenu
        '
        Me.SaveMenu.Name = "SaveMenu"
        Me.SaveMenu.Size = New System.Drawing.Size(283, 26)
        Me.SaveMenu.Text = "ذخیره تغییرات"
        Me.SaveMenu.Visible = False
        '
        'قابلتغییرToolStripMenuItem
        '
        Me.قابلتغییرToolStripMenuItem.Name = "قابلتغییرToolStripMenuItem"
        Me.قابلتغییرToolStripMenuItem.Size = New System.Drawing.Size(283, 26)
        Me.قابلتغییرToolStripMenuItem.Text = "قابل تغییر"
        '
        'نوشتاطلاعاتجمعیدرستونToolStripMenuItem
        '
        Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Name = "نوشتاطلاعاتجمعیدرستونToolStripMenuItem"
        Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Size = New System.Drawing.Size(283, 26)
        Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Text = "نوشت اطلاعات جمعی در ستون"
        Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GridLayoutMenu})
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(62, 24)
        Me.ToolStripMenuItem5.Text = "نمایش"
        '
        'عملیاتاسنادToolStripMenuItem
        '
        Me.عملیاتاسنادToolStripMenuItem.Name = "عملیاتاسنادToolStripMenuItem"
        Me.عملیاتاسنادToolStripMenuItem.Size = New System.Drawing.Size(67, 24)
        Me.عملیاتاسنادToolStripMenuItem.Text = "عملیات"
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
        Me.PanelControl1.Location = New System.Drawing.Point(12, 45)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(912, 359)
        Me.PanelControl1.TabIndex = 8
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.GridLayoutManagerCTRL1)
        Me.LayoutControl1.Controls.Add(Me.PanelControl1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 28)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(936, 416)
        Me.LayoutControl1.TabIndex = 9
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(936, 416)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.PanelControl1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 33)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(916, 363)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.GridLayoutManagerCTRL1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(0, 33)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(104, 33)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(916, 33)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'InventoryListForm
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 444)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.Menu1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.MaximizeBox = False
        Me.Name = "InventoryListForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "انبارداری"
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
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents ویرایشToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents معکوسکردنانتخابهاToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents حذفموقتانتخابهاToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents کپیدرحافظهToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents GridLayoutMenu As ToolStripMenuItem
    Friend WithEvents عملیاتاسنادToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents تنظیمتاریخToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents درجتاریختحویلToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents درجتاریخبارگیریToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents بایگانیToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents SaveMenu As ToolStripMenuItem
    Friend WithEvents چاپفاکتورهاToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents چاپحوالهانبارToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents قابلتغییرToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents نوشتاطلاعاتجمعیدرستونToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DateGridCustomiser1 As DateGridCustomiser
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
End Class
