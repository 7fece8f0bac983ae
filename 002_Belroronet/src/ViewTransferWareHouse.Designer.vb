<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewTransferWareHouse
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewTransferWareHouse))
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PrintGridLayoutManagerCTRL = New GridLayoutManagerCTRL()
        Me.MainGridLayoutManagerCTRL = New GridLayoutManagerCTRL()
        Me.Menu1 = New CustomMenuStrip()
        Me.عملیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تغییرToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.چاپToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.مشاهدهسندToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectPrintLayoutM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLayoutsManagerM = New System.Windows.Forms.ToolStripMenuItem()
        Me.InvoiceNoBox = New System.Windows.Forms.Label()
        Me.SerialLbl = New System.Windows.Forms.Label()
        Me.UserBox = New System.Windows.Forms.Label()
        Me.SystemDateBox = New System.Windows.Forms.Label()
        Me.DateBox = New System.Windows.Forms.Label()
        Me.CommentBox = New System.Windows.Forms.Label()
        Me.TimeBox = New System.Windows.Forms.Label()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.TransferViewLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.MainGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PrintGridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MainGridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GoodListGL = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TimeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SystemDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SerialLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InvoiceNoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UserLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InfoGC = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menu1.SuspendLayout()
        CType(Me.TransferViewLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TransferViewLayout.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodListGL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SystemDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceNoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InfoGC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainGrid
        '
        resources.ApplyResources(Me.MainGrid, "MainGrid")
        Me.MainGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.MainGrid.MainView = Me.GridView1
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.DetailHeight = 458
        Me.GridView1.FixedLineWidth = 3
        Me.GridView1.GridControl = Me.MainGrid
        Me.GridView1.Name = "GridView1"
        '
        'PrintGridLayoutManagerCTRL
        '
        resources.ApplyResources(Me.PrintGridLayoutManagerCTRL, "PrintGridLayoutManagerCTRL")
        Me.PrintGridLayoutManagerCTRL.BackColor = System.Drawing.Color.Transparent
        Me.PrintGridLayoutManagerCTRL.GL = Nothing
        Me.PrintGridLayoutManagerCTRL.GridControl = Nothing
        Me.PrintGridLayoutManagerCTRL.GridInfoObject = Nothing
        Me.PrintGridLayoutManagerCTRL.GridLayoutMenu = Nothing
        Me.PrintGridLayoutManagerCTRL.GridMenuEnable = True
        Me.PrintGridLayoutManagerCTRL.GridMenuVisible = False
        Me.PrintGridLayoutManagerCTRL.GridView = Nothing
        Me.PrintGridLayoutManagerCTRL.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Vertical
        Me.PrintGridLayoutManagerCTRL.Name = "PrintGridLayoutManagerCTRL"
        Me.PrintGridLayoutManagerCTRL.NoAutoRowNo = True
        Me.PrintGridLayoutManagerCTRL.PrintMenu = Nothing
        Me.PrintGridLayoutManagerCTRL.PrintMenuVisible = True
        Me.PrintGridLayoutManagerCTRL.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.PrintGridLayoutManagerCTRL.RefreshMenuVisible = False
        Me.PrintGridLayoutManagerCTRL.RP = Nothing
        Me.PrintGridLayoutManagerCTRL.SearchMenuVisible = False
        '
        'MainGridLayoutManagerCTRL
        '
        resources.ApplyResources(Me.MainGridLayoutManagerCTRL, "MainGridLayoutManagerCTRL")
        Me.MainGridLayoutManagerCTRL.BackColor = System.Drawing.Color.Transparent
        Me.MainGridLayoutManagerCTRL.GL = Nothing
        Me.MainGridLayoutManagerCTRL.GridControl = Me.MainGrid
        Me.MainGridLayoutManagerCTRL.GridInfoObject = Nothing
        Me.MainGridLayoutManagerCTRL.GridLayoutMenu = Nothing
        Me.MainGridLayoutManagerCTRL.GridMenuEnable = True
        Me.MainGridLayoutManagerCTRL.GridMenuVisible = True
        Me.MainGridLayoutManagerCTRL.GridView = Me.GridView1
        Me.MainGridLayoutManagerCTRL.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Vertical
        Me.MainGridLayoutManagerCTRL.Name = "MainGridLayoutManagerCTRL"
        Me.MainGridLayoutManagerCTRL.NoAutoRowNo = True
        Me.MainGridLayoutManagerCTRL.PrintMenu = Nothing
        Me.MainGridLayoutManagerCTRL.PrintMenuVisible = False
        Me.MainGridLayoutManagerCTRL.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.MainGridLayoutManagerCTRL.RefreshMenuVisible = False
        Me.MainGridLayoutManagerCTRL.RP = Nothing
        Me.MainGridLayoutManagerCTRL.SearchMenuVisible = False
        '
        'Menu1
        '
        Me.Menu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.عملیاتToolStripMenuItem})
        resources.ApplyResources(Me.Menu1, "Menu1")
        Me.Menu1.Name = "Menu1"
        '
        'عملیاتToolStripMenuItem
        '
        Me.عملیاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.تغییرToolStripMenuItem1, Me.چاپToolStripMenuItem, Me.ToolStripSeparator1, Me.مشاهدهسندToolStripMenuItem, Me.ToolStripSeparator2, Me.SelectPrintLayoutM, Me.PrintLayoutsManagerM})
        Me.عملیاتToolStripMenuItem.Name = "عملیاتToolStripMenuItem"
        resources.ApplyResources(Me.عملیاتToolStripMenuItem, "عملیاتToolStripMenuItem")
        '
        'تغییرToolStripMenuItem1
        '
        Me.تغییرToolStripMenuItem1.Name = "تغییرToolStripMenuItem1"
        resources.ApplyResources(Me.تغییرToolStripMenuItem1, "تغییرToolStripMenuItem1")
        '
        'چاپToolStripMenuItem
        '
        Me.چاپToolStripMenuItem.Name = "چاپToolStripMenuItem"
        resources.ApplyResources(Me.چاپToolStripMenuItem, "چاپToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'مشاهدهسندToolStripMenuItem
        '
        Me.مشاهدهسندToolStripMenuItem.Name = "مشاهدهسندToolStripMenuItem"
        resources.ApplyResources(Me.مشاهدهسندToolStripMenuItem, "مشاهدهسندToolStripMenuItem")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'SelectPrintLayoutM
        '
        Me.SelectPrintLayoutM.Name = "SelectPrintLayoutM"
        resources.ApplyResources(Me.SelectPrintLayoutM, "SelectPrintLayoutM")
        '
        'PrintLayoutsManagerM
        '
        Me.PrintLayoutsManagerM.Name = "PrintLayoutsManagerM"
        resources.ApplyResources(Me.PrintLayoutsManagerM, "PrintLayoutsManagerM")
        '
        'InvoiceNoBox
        '
        Me.InvoiceNoBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.InvoiceNoBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.InvoiceNoBox, "InvoiceNoBox")
        Me.InvoiceNoBox.Name = "InvoiceNoBox"
        '
        'SerialLbl
        '
        Me.SerialLbl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SerialLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.SerialLbl, "SerialLbl")
        Me.SerialLbl.Name = "SerialLbl"
        '
        'UserBox
        '
        Me.UserBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UserBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.UserBox, "UserBox")
        Me.UserBox.Name = "UserBox"
        '
        'SystemDateBox
        '
        Me.SystemDateBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SystemDateBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.SystemDateBox, "SystemDateBox")
        Me.SystemDateBox.Name = "SystemDateBox"
        '
        'DateBox
        '
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DateBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DateBox.Name = "DateBox"
        '
        'CommentBox
        '
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CommentBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CommentBox.Name = "CommentBox"
        '
        'TimeBox
        '
        Me.TimeBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TimeBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.TimeBox, "TimeBox")
        Me.TimeBox.Name = "TimeBox"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'TransferViewLayout
        '
        Me.TransferViewLayout.Controls.Add(Me.UserBox)
        Me.TransferViewLayout.Controls.Add(Me.InvoiceNoBox)
        Me.TransferViewLayout.Controls.Add(Me.SerialLbl)
        Me.TransferViewLayout.Controls.Add(Me.MainGridLayoutManagerCTRL)
        Me.TransferViewLayout.Controls.Add(Me.PrintGridLayoutManagerCTRL)
        Me.TransferViewLayout.Controls.Add(Me.MainGrid)
        Me.TransferViewLayout.Controls.Add(Me.CommentBox)
        Me.TransferViewLayout.Controls.Add(Me.TimeBox)
        Me.TransferViewLayout.Controls.Add(Me.SystemDateBox)
        Me.TransferViewLayout.Controls.Add(Me.DateBox)
        resources.ApplyResources(Me.TransferViewLayout, "TransferViewLayout")
        Me.TransferViewLayout.Name = "TransferViewLayout"
        Me.TransferViewLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.TransferViewLayout.Root = Me.LayoutControlGroup1
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.GoodListGL, Me.InfoGC})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1340, 524)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'MainGridLay
        '
        Me.MainGridLay.Control = Me.MainGrid
        Me.MainGridLay.Location = New System.Drawing.Point(0, 35)
        Me.MainGridLay.Name = "MainGridLay"
        Me.MainGridLay.Size = New System.Drawing.Size(1271, 357)
        resources.ApplyResources(Me.MainGridLay, "MainGridLay")
        Me.MainGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.MainGridLay.TextVisible = False
        '
        'PrintGridLayoutManagerLay
        '
        Me.PrintGridLayoutManagerLay.Control = Me.PrintGridLayoutManagerCTRL
        Me.PrintGridLayoutManagerLay.Location = New System.Drawing.Point(1063, 0)
        Me.PrintGridLayoutManagerLay.MaxSize = New System.Drawing.Size(104, 35)
        Me.PrintGridLayoutManagerLay.MinSize = New System.Drawing.Size(104, 35)
        Me.PrintGridLayoutManagerLay.Name = "PrintGridLayoutManagerLay"
        Me.PrintGridLayoutManagerLay.Size = New System.Drawing.Size(104, 35)
        Me.PrintGridLayoutManagerLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.PrintGridLayoutManagerLay, "PrintGridLayoutManagerLay")
        Me.PrintGridLayoutManagerLay.TextSize = New System.Drawing.Size(0, 0)
        Me.PrintGridLayoutManagerLay.TextVisible = False
        '
        'MainGridLayoutManagerLay
        '
        Me.MainGridLayoutManagerLay.Control = Me.MainGridLayoutManagerCTRL
        Me.MainGridLayoutManagerLay.Location = New System.Drawing.Point(1167, 0)
        Me.MainGridLayoutManagerLay.MaxSize = New System.Drawing.Size(104, 35)
        Me.MainGridLayoutManagerLay.MinSize = New System.Drawing.Size(104, 35)
        Me.MainGridLayoutManagerLay.Name = "MainGridLayoutManagerLay"
        Me.MainGridLayoutManagerLay.Size = New System.Drawing.Size(104, 35)
        Me.MainGridLayoutManagerLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.MainGridLayoutManagerLay, "MainGridLayoutManagerLay")
        Me.MainGridLayoutManagerLay.TextSize = New System.Drawing.Size(0, 0)
        Me.MainGridLayoutManagerLay.TextVisible = False
        '
        'GoodListGL
        '
        Me.GoodListGL.AppearanceGroup.Options.UseTextOptions = True
        Me.GoodListGL.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GoodListGL.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MainGridLay, Me.MainGridLayoutManagerLay, Me.PrintGridLayoutManagerLay, Me.EmptySpaceItem1})
        Me.GoodListGL.Location = New System.Drawing.Point(0, 89)
        Me.GoodListGL.Name = "GoodListGL"
        Me.GoodListGL.Size = New System.Drawing.Size(1320, 415)
        resources.ApplyResources(Me.GoodListGL, "GoodListGL")
        Me.GoodListGL.TextLocation = DevExpress.Utils.Locations.Top
        '
        'TimeLay
        '
        Me.TimeLay.Control = Me.TimeBox
        Me.TimeLay.Location = New System.Drawing.Point(548, 0)
        Me.TimeLay.MaxSize = New System.Drawing.Size(0, 34)
        Me.TimeLay.MinSize = New System.Drawing.Size(88, 34)
        Me.TimeLay.Name = "TimeLay"
        Me.TimeLay.Size = New System.Drawing.Size(241, 34)
        Me.TimeLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.TimeLay, "TimeLay")
        Me.TimeLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.Location = New System.Drawing.Point(1030, 0)
        Me.DateLay.MaxSize = New System.Drawing.Size(0, 34)
        Me.DateLay.MinSize = New System.Drawing.Size(88, 34)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(241, 34)
        Me.DateLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'SystemDateLay
        '
        Me.SystemDateLay.Control = Me.SystemDateBox
        Me.SystemDateLay.Location = New System.Drawing.Point(789, 0)
        Me.SystemDateLay.MaxSize = New System.Drawing.Size(0, 34)
        Me.SystemDateLay.MinSize = New System.Drawing.Size(88, 34)
        Me.SystemDateLay.Name = "SystemDateLay"
        Me.SystemDateLay.Size = New System.Drawing.Size(241, 34)
        Me.SystemDateLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.SystemDateLay, "SystemDateLay")
        Me.SystemDateLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'SerialLay
        '
        Me.SerialLay.Control = Me.SerialLbl
        Me.SerialLay.Location = New System.Drawing.Point(278, 0)
        Me.SerialLay.MaxSize = New System.Drawing.Size(0, 34)
        Me.SerialLay.MinSize = New System.Drawing.Size(88, 34)
        Me.SerialLay.Name = "SerialLay"
        Me.SerialLay.Size = New System.Drawing.Size(270, 34)
        Me.SerialLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.SerialLay, "SerialLay")
        Me.SerialLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'InvoiceNoLay
        '
        Me.InvoiceNoLay.Control = Me.InvoiceNoBox
        Me.InvoiceNoLay.Location = New System.Drawing.Point(0, 0)
        Me.InvoiceNoLay.MaxSize = New System.Drawing.Size(0, 34)
        Me.InvoiceNoLay.MinSize = New System.Drawing.Size(88, 34)
        Me.InvoiceNoLay.Name = "InvoiceNoLay"
        Me.InvoiceNoLay.Size = New System.Drawing.Size(278, 34)
        Me.InvoiceNoLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.InvoiceNoLay, "InvoiceNoLay")
        Me.InvoiceNoLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(548, 34)
        Me.CommentLay.MaxSize = New System.Drawing.Size(0, 32)
        Me.CommentLay.MinSize = New System.Drawing.Size(88, 32)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(723, 32)
        Me.CommentLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'UserLay
        '
        Me.UserLay.Control = Me.UserBox
        Me.UserLay.Location = New System.Drawing.Point(0, 34)
        Me.UserLay.MaxSize = New System.Drawing.Size(548, 32)
        Me.UserLay.MinSize = New System.Drawing.Size(548, 32)
        Me.UserLay.Name = "UserLay"
        Me.UserLay.Size = New System.Drawing.Size(548, 32)
        Me.UserLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.UserLay, "UserLay")
        Me.UserLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'InfoGC
        '
        Me.InfoGC.AppearanceGroup.Options.UseTextOptions = True
        Me.InfoGC.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.InfoGC.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.UserLay, Me.DateLay, Me.CommentLay, Me.SystemDateLay, Me.TimeLay, Me.SerialLay, Me.InvoiceNoLay})
        Me.InfoGC.Location = New System.Drawing.Point(0, 0)
        Me.InfoGC.Name = "InfoGC"
        Me.InfoGC.Size = New System.Drawing.Size(1320, 89)
        resources.ApplyResources(Me.InfoGC, "InfoGC")
        Me.InfoGC.TextLocation = DevExpress.Utils.Locations.Top
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(1063, 35)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'ViewTransferWareHouse
        '
        Me.Appearance.Options.UseFont = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TransferViewLayout)
        Me.Controls.Add(Me.Menu1)
        Me.MainMenuStrip = Me.Menu1
        Me.MaximizeBox = False
        Me.Name = "ViewTransferWareHouse"
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menu1.ResumeLayout(False)
        Me.Menu1.PerformLayout()
        CType(Me.TransferViewLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TransferViewLayout.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodListGL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SystemDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceNoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InfoGC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Menu1 As CustomMenuStrip
    Friend WithEvents عملیاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InvoiceNoBox As System.Windows.Forms.Label
    Friend WithEvents UserBox As Label
    Friend WithEvents DateBox As Label
    Friend WithEvents CommentBox As Label
    Friend WithEvents TimeBox As Label
    Friend WithEvents SystemDateBox As Label
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents SelectPrintLayoutM As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents PrintLayoutsManagerM As ToolStripMenuItem
    Friend WithEvents SerialLbl As Label
    Friend WithEvents تغییرToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents مشاهدهسندToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PrintGridLayoutManagerCTRL As GridLayoutManagerCTRL
    Friend WithEvents MainGridLayoutManagerCTRL As GridLayoutManagerCTRL
    Friend WithEvents TransferViewLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents GoodListGL As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents MainGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MainGridLayoutManagerLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PrintGridLayoutManagerLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents InfoGC As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents UserLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SystemDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TimeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SerialLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceNoLay As DevExpress.XtraLayout.LayoutControlItem
End Class
