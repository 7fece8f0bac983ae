<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MaliatReportForm
    Inherits System.Windows.Forms.Form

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
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ویرایشToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.معکوسکردنانتخابهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.حذفموقتانتخابهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.کپیدرحافظهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.انتخابفایلاکسسToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ساختفایلاکسسToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.GridLayoutManagerCTRL1 = New GridLayoutManagerCTRL()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ویرایشToolStripMenuItem, Me.انتخابفایلاکسسToolStripMenuItem, Me.ساختفایلاکسسToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(763, 28)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ویرایشToolStripMenuItem
        '
        Me.ویرایشToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.معکوسکردنانتخابهاToolStripMenuItem, Me.حذفموقتانتخابهاToolStripMenuItem, Me.کپیدرحافظهToolStripMenuItem})
        Me.ویرایشToolStripMenuItem.Name = "ویرایشToolStripMenuItem"
        Me.ویرایشToolStripMenuItem.Size = New System.Drawing.Size(67, 24)
        Me.ویرایشToolStripMenuItem.Text = "ویرایش"
        '
        'معکوسکردنانتخابهاToolStripMenuItem
        '
        Me.معکوسکردنانتخابهاToolStripMenuItem.Name = "معکوسکردنانتخابهاToolStripMenuItem"
        Me.معکوسکردنانتخابهاToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.معکوسکردنانتخابهاToolStripMenuItem.Size = New System.Drawing.Size(265, 26)
        Me.معکوسکردنانتخابهاToolStripMenuItem.Text = "معکوس کردن انتخابها"
        '
        'حذفموقتانتخابهاToolStripMenuItem
        '
        Me.حذفموقتانتخابهاToolStripMenuItem.Name = "حذفموقتانتخابهاToolStripMenuItem"
        Me.حذفموقتانتخابهاToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.حذفموقتانتخابهاToolStripMenuItem.Size = New System.Drawing.Size(265, 26)
        Me.حذفموقتانتخابهاToolStripMenuItem.Text = "حذف موقت انتخابها"
        '
        'کپیدرحافظهToolStripMenuItem
        '
        Me.کپیدرحافظهToolStripMenuItem.Name = "کپیدرحافظهToolStripMenuItem"
        Me.کپیدرحافظهToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.کپیدرحافظهToolStripMenuItem.Size = New System.Drawing.Size(265, 26)
        Me.کپیدرحافظهToolStripMenuItem.Text = "کپی در حافظه"
        '
        'انتخابفایلاکسسToolStripMenuItem
        '
        Me.انتخابفایلاکسسToolStripMenuItem.Name = "انتخابفایلاکسسToolStripMenuItem"
        Me.انتخابفایلاکسسToolStripMenuItem.Size = New System.Drawing.Size(140, 24)
        Me.انتخابفایلاکسسToolStripMenuItem.Text = "انتخاب فایل اکسس"
        '
        'ساختفایلاکسسToolStripMenuItem
        '
        Me.ساختفایلاکسسToolStripMenuItem.Name = "ساختفایلاکسسToolStripMenuItem"
        Me.ساختفایلاکسسToolStripMenuItem.Size = New System.Drawing.Size(139, 24)
        Me.ساختفایلاکسسToolStripMenuItem.Text = "ساخت فایل اکسس"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 17)
        Me.Label1.TabIndex = 7
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.GridLayoutManagerCTRL1)
        Me.PanelControl1.Location = New System.Drawing.Point(12, 12)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(739, 42)
        Me.PanelControl1.TabIndex = 8
        '
        'GridLayoutManagerCTRL1
        '
        Me.GridLayoutManagerCTRL1.BackColor = System.Drawing.Color.Transparent
        Me.GridLayoutManagerCTRL1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLayoutManagerCTRL1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GridLayoutManagerCTRL1.GL = Nothing
        Me.GridLayoutManagerCTRL1.GridControl = Me.GridControl1
        Me.GridLayoutManagerCTRL1.GridInfoObject = Nothing
        Me.GridLayoutManagerCTRL1.GridLayoutMenu = Nothing
        Me.GridLayoutManagerCTRL1.GridMenuEnable = True
        Me.GridLayoutManagerCTRL1.GridMenuVisible = True
        Me.GridLayoutManagerCTRL1.GridView = Me.GridView1
        Me.GridLayoutManagerCTRL1.Location = New System.Drawing.Point(2, 2)
        Me.GridLayoutManagerCTRL1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GridLayoutManagerCTRL1.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRL1.Name = "GridLayoutManagerCTRL1"
        Me.GridLayoutManagerCTRL1.NoAutoRowNo = False
        Me.GridLayoutManagerCTRL1.PrintMenu = Nothing
        Me.GridLayoutManagerCTRL1.PrintMenuVisible = True
        Me.GridLayoutManagerCTRL1.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRL1.RefreshMenuVisible = True
        Me.GridLayoutManagerCTRL1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GridLayoutManagerCTRL1.RP = Nothing
        Me.GridLayoutManagerCTRL1.SearchMenuVisible = True
        Me.GridLayoutManagerCTRL1.Size = New System.Drawing.Size(735, 38)
        Me.GridLayoutManagerCTRL1.TabIndex = 7
        '
        'GridControl1
        '
        Me.GridControl1.Location = New System.Drawing.Point(12, 58)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(739, 372)
        Me.GridControl1.TabIndex = 6
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsFilter.UseNewCustomFilterDialog = True
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.GridControl1)
        Me.LayoutControl1.Controls.Add(Me.PanelControl1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 28)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(763, 442)
        Me.LayoutControl1.TabIndex = 9
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(763, 442)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.PanelControl1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(0, 46)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(5, 46)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(743, 46)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.GridControl1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 46)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(743, 376)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'MaliatReportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(763, 470)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "MaliatReportForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ویرایشToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents معکوسکردنانتخابهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents حذفموقتانتخابهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents کپیدرحافظهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents انتخابفایلاکسسToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ساختفایلاکسسToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridLayoutManagerCTRL1 As GridLayoutManagerCTRL
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
End Class
