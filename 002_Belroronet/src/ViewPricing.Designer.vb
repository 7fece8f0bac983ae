<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewPricing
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewPricing))
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PrintGridLayoutManagerCTRL = New Belroro.net.GridLayoutManagerCTRL()
        Me.MainGridLayoutManagerCTRL = New Belroro.net.GridLayoutManagerCTRL()
        Me.Menu1 = New Belroro.net.CustomMenuStrip()
        Me.عملیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تغییرToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.چاپToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.مشاهدهسندToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectPrintLayoutM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLayoutsManagerM = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.TransferViewLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.GoodListGL = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.MainGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MainGridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PrintGridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.InfoGC = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.DateBox = New DevExpress.XtraEditors.TextEdit()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SystemDateBox = New DevExpress.XtraEditors.TextEdit()
        Me.SystemDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TimeBox = New DevExpress.XtraEditors.TextEdit()
        Me.TimeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SerialBox = New DevExpress.XtraEditors.TextEdit()
        Me.SerialLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PricingNoBox = New DevExpress.XtraEditors.TextEdit()
        Me.PricingNoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UserBox = New DevExpress.XtraEditors.TextEdit()
        Me.UserLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field1Box = New DevExpress.XtraEditors.TextEdit()
        Me.Field1Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field2Box = New DevExpress.XtraEditors.TextEdit()
        Me.Field2Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field3Box = New DevExpress.XtraEditors.TextEdit()
        Me.Field3Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AccountBox = New DevExpress.XtraEditors.TextEdit()
        Me.AccountLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TasviehDayBox = New DevExpress.XtraEditors.TextEdit()
        Me.TasviehDayLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RePricingBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.RePricingBTNLay = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menu1.SuspendLayout()
        CType(Me.TransferViewLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TransferViewLayout.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodListGL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InfoGC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SystemDateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SystemDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PricingNoBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PricingNoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field1Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field1Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field3Box.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field3Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TasviehDayBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TasviehDayLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RePricingBTNLay, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PrintGridLayoutManagerCTRL.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Vertical
        Me.PrintGridLayoutManagerCTRL.Name = "PrintGridLayoutManagerCTRL"
        Me.PrintGridLayoutManagerCTRL.NoAutoRowNo = True
        Me.PrintGridLayoutManagerCTRL.PrintMenu = Nothing
        Me.PrintGridLayoutManagerCTRL.PrintMenuVisible = True
        Me.PrintGridLayoutManagerCTRL.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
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
        Me.MainGridLayoutManagerCTRL.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Vertical
        Me.MainGridLayoutManagerCTRL.Name = "MainGridLayoutManagerCTRL"
        Me.MainGridLayoutManagerCTRL.NoAutoRowNo = True
        Me.MainGridLayoutManagerCTRL.PrintMenu = Nothing
        Me.MainGridLayoutManagerCTRL.PrintMenuVisible = False
        Me.MainGridLayoutManagerCTRL.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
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
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'TransferViewLayout
        '
        Me.TransferViewLayout.Controls.Add(Me.RePricingBTN)
        Me.TransferViewLayout.Controls.Add(Me.MainGridLayoutManagerCTRL)
        Me.TransferViewLayout.Controls.Add(Me.PrintGridLayoutManagerCTRL)
        Me.TransferViewLayout.Controls.Add(Me.MainGrid)
        Me.TransferViewLayout.Controls.Add(Me.DateBox)
        Me.TransferViewLayout.Controls.Add(Me.SystemDateBox)
        Me.TransferViewLayout.Controls.Add(Me.TimeBox)
        Me.TransferViewLayout.Controls.Add(Me.SerialBox)
        Me.TransferViewLayout.Controls.Add(Me.PricingNoBox)
        Me.TransferViewLayout.Controls.Add(Me.UserBox)
        Me.TransferViewLayout.Controls.Add(Me.CommentBox)
        Me.TransferViewLayout.Controls.Add(Me.Field1Box)
        Me.TransferViewLayout.Controls.Add(Me.Field2Box)
        Me.TransferViewLayout.Controls.Add(Me.Field3Box)
        Me.TransferViewLayout.Controls.Add(Me.AccountBox)
        Me.TransferViewLayout.Controls.Add(Me.TasviehDayBox)
        resources.ApplyResources(Me.TransferViewLayout, "TransferViewLayout")
        Me.TransferViewLayout.Name = "TransferViewLayout"
        Me.TransferViewLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.TransferViewLayout.Root = Me.LayoutControlGroup1
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.GoodListGL, Me.InfoGC, Me.RePricingBTNLay})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1340, 524)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'GoodListGL
        '
        Me.GoodListGL.AppearanceGroup.Options.UseTextOptions = True
        Me.GoodListGL.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GoodListGL.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MainGridLay, Me.MainGridLayoutManagerLay, Me.PrintGridLayoutManagerLay, Me.EmptySpaceItem1})
        Me.GoodListGL.Location = New System.Drawing.Point(0, 101)
        Me.GoodListGL.Name = "GoodListGL"
        Me.GoodListGL.Size = New System.Drawing.Size(1320, 372)
        resources.ApplyResources(Me.GoodListGL, "GoodListGL")
        Me.GoodListGL.TextLocation = DevExpress.Utils.Locations.Top
        '
        'MainGridLay
        '
        Me.MainGridLay.Control = Me.MainGrid
        Me.MainGridLay.Location = New System.Drawing.Point(0, 35)
        Me.MainGridLay.Name = "MainGridLay"
        Me.MainGridLay.Size = New System.Drawing.Size(1271, 314)
        resources.ApplyResources(Me.MainGridLay, "MainGridLay")
        Me.MainGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.MainGridLay.TextVisible = False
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
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(1063, 35)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'InfoGC
        '
        Me.InfoGC.AppearanceGroup.Options.UseTextOptions = True
        Me.InfoGC.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.InfoGC.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.DateLay, Me.SystemDateLay, Me.AccountLay, Me.TimeLay, Me.PricingNoLay, Me.UserLay, Me.Field2Lay, Me.Field1Lay, Me.Field3Lay, Me.TasviehDayLay, Me.SerialLay, Me.CommentLay})
        Me.InfoGC.Location = New System.Drawing.Point(0, 0)
        Me.InfoGC.Name = "InfoGC"
        Me.InfoGC.Size = New System.Drawing.Size(1320, 101)
        resources.ApplyResources(Me.InfoGC, "InfoGC")
        Me.InfoGC.TextLocation = DevExpress.Utils.Locations.Top
        '
        'DateBox
        '
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.Name = "DateBox"
        Me.DateBox.StyleController = Me.TransferViewLayout
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.Location = New System.Drawing.Point(624, 0)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(213, 26)
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'SystemDateBox
        '
        resources.ApplyResources(Me.SystemDateBox, "SystemDateBox")
        Me.SystemDateBox.Name = "SystemDateBox"
        Me.SystemDateBox.StyleController = Me.TransferViewLayout
        '
        'SystemDateLay
        '
        Me.SystemDateLay.Control = Me.SystemDateBox
        Me.SystemDateLay.Location = New System.Drawing.Point(207, 0)
        Me.SystemDateLay.Name = "SystemDateLay"
        Me.SystemDateLay.Size = New System.Drawing.Size(227, 26)
        resources.ApplyResources(Me.SystemDateLay, "SystemDateLay")
        Me.SystemDateLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'TimeBox
        '
        resources.ApplyResources(Me.TimeBox, "TimeBox")
        Me.TimeBox.Name = "TimeBox"
        Me.TimeBox.StyleController = Me.TransferViewLayout
        '
        'TimeLay
        '
        Me.TimeLay.Control = Me.TimeBox
        Me.TimeLay.Location = New System.Drawing.Point(0, 0)
        Me.TimeLay.Name = "TimeLay"
        Me.TimeLay.Size = New System.Drawing.Size(207, 26)
        resources.ApplyResources(Me.TimeLay, "TimeLay")
        Me.TimeLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'SerialBox
        '
        resources.ApplyResources(Me.SerialBox, "SerialBox")
        Me.SerialBox.Name = "SerialBox"
        Me.SerialBox.StyleController = Me.TransferViewLayout
        '
        'SerialLay
        '
        Me.SerialLay.Control = Me.SerialBox
        Me.SerialLay.Location = New System.Drawing.Point(434, 0)
        Me.SerialLay.Name = "SerialLay"
        Me.SerialLay.Size = New System.Drawing.Size(190, 26)
        resources.ApplyResources(Me.SerialLay, "SerialLay")
        Me.SerialLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'PricingNoBox
        '
        resources.ApplyResources(Me.PricingNoBox, "PricingNoBox")
        Me.PricingNoBox.Name = "PricingNoBox"
        Me.PricingNoBox.StyleController = Me.TransferViewLayout
        '
        'PricingNoLay
        '
        Me.PricingNoLay.Control = Me.PricingNoBox
        Me.PricingNoLay.Location = New System.Drawing.Point(207, 26)
        Me.PricingNoLay.Name = "PricingNoLay"
        Me.PricingNoLay.Size = New System.Drawing.Size(227, 26)
        resources.ApplyResources(Me.PricingNoLay, "PricingNoLay")
        Me.PricingNoLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'UserBox
        '
        resources.ApplyResources(Me.UserBox, "UserBox")
        Me.UserBox.Name = "UserBox"
        Me.UserBox.StyleController = Me.TransferViewLayout
        '
        'UserLay
        '
        Me.UserLay.Control = Me.UserBox
        Me.UserLay.Location = New System.Drawing.Point(0, 26)
        Me.UserLay.Name = "UserLay"
        Me.UserLay.Size = New System.Drawing.Size(207, 26)
        resources.ApplyResources(Me.UserLay, "UserLay")
        Me.UserLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'CommentBox
        '
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.StyleController = Me.TransferViewLayout
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(624, 26)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(647, 26)
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'Field1Box
        '
        resources.ApplyResources(Me.Field1Box, "Field1Box")
        Me.Field1Box.Name = "Field1Box"
        Me.Field1Box.StyleController = Me.TransferViewLayout
        '
        'Field1Lay
        '
        Me.Field1Lay.Control = Me.Field1Box
        Me.Field1Lay.Location = New System.Drawing.Point(837, 52)
        Me.Field1Lay.Name = "Field1Lay"
        Me.Field1Lay.Size = New System.Drawing.Size(434, 26)
        resources.ApplyResources(Me.Field1Lay, "Field1Lay")
        Me.Field1Lay.TextSize = New System.Drawing.Size(55, 17)
        '
        'Field2Box
        '
        resources.ApplyResources(Me.Field2Box, "Field2Box")
        Me.Field2Box.Name = "Field2Box"
        Me.Field2Box.StyleController = Me.TransferViewLayout
        '
        'Field2Lay
        '
        Me.Field2Lay.Control = Me.Field2Box
        Me.Field2Lay.Location = New System.Drawing.Point(434, 52)
        Me.Field2Lay.Name = "Field2Lay"
        Me.Field2Lay.Size = New System.Drawing.Size(403, 26)
        resources.ApplyResources(Me.Field2Lay, "Field2Lay")
        Me.Field2Lay.TextSize = New System.Drawing.Size(55, 17)
        '
        'Field3Box
        '
        resources.ApplyResources(Me.Field3Box, "Field3Box")
        Me.Field3Box.Name = "Field3Box"
        Me.Field3Box.StyleController = Me.TransferViewLayout
        '
        'Field3Lay
        '
        Me.Field3Lay.Control = Me.Field3Box
        Me.Field3Lay.Location = New System.Drawing.Point(0, 52)
        Me.Field3Lay.Name = "Field3Lay"
        Me.Field3Lay.Size = New System.Drawing.Size(434, 26)
        resources.ApplyResources(Me.Field3Lay, "Field3Lay")
        Me.Field3Lay.TextSize = New System.Drawing.Size(55, 17)
        '
        'AccountBox
        '
        resources.ApplyResources(Me.AccountBox, "AccountBox")
        Me.AccountBox.Name = "AccountBox"
        Me.AccountBox.Properties.AllowFocused = False
        Me.AccountBox.StyleController = Me.TransferViewLayout
        '
        'AccountLay
        '
        Me.AccountLay.Control = Me.AccountBox
        Me.AccountLay.Location = New System.Drawing.Point(837, 0)
        Me.AccountLay.Name = "AccountLay"
        Me.AccountLay.Size = New System.Drawing.Size(434, 26)
        resources.ApplyResources(Me.AccountLay, "AccountLay")
        Me.AccountLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'TasviehDayBox
        '
        resources.ApplyResources(Me.TasviehDayBox, "TasviehDayBox")
        Me.TasviehDayBox.Name = "TasviehDayBox"
        Me.TasviehDayBox.StyleController = Me.TransferViewLayout
        '
        'TasviehDayLay
        '
        Me.TasviehDayLay.Control = Me.TasviehDayBox
        Me.TasviehDayLay.Location = New System.Drawing.Point(434, 26)
        Me.TasviehDayLay.Name = "TasviehDayLay"
        Me.TasviehDayLay.Size = New System.Drawing.Size(190, 26)
        resources.ApplyResources(Me.TasviehDayLay, "TasviehDayLay")
        Me.TasviehDayLay.TextSize = New System.Drawing.Size(55, 17)
        '
        'RePricingBTN
        '
        resources.ApplyResources(Me.RePricingBTN, "RePricingBTN")
        Me.RePricingBTN.Name = "RePricingBTN"
        Me.RePricingBTN.StyleController = Me.TransferViewLayout
        '
        'RePricingBTNLay
        '
        Me.RePricingBTNLay.Control = Me.RePricingBTN
        Me.RePricingBTNLay.Location = New System.Drawing.Point(0, 473)
        Me.RePricingBTNLay.Name = "RePricingBTNLay"
        Me.RePricingBTNLay.Size = New System.Drawing.Size(1320, 31)
        resources.ApplyResources(Me.RePricingBTNLay, "RePricingBTNLay")
        Me.RePricingBTNLay.TextSize = New System.Drawing.Size(0, 0)
        Me.RePricingBTNLay.TextVisible = False
        '
        'ViewPricing
        '
        Me.Appearance.Options.UseFont = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TransferViewLayout)
        Me.Controls.Add(Me.Menu1)
        Me.MainMenuStrip = Me.Menu1
        Me.MaximizeBox = False
        Me.Name = "ViewPricing"
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menu1.ResumeLayout(False)
        Me.Menu1.PerformLayout()
        CType(Me.TransferViewLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TransferViewLayout.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodListGL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InfoGC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SystemDateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SystemDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PricingNoBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PricingNoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field1Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field1Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field3Box.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field3Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TasviehDayBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TasviehDayLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RePricingBTNLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Menu1 As Belroro.net.CustomMenuStrip
    Friend WithEvents عملیاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents SelectPrintLayoutM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintLayoutsManagerM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تغییرToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents مشاهدهسندToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PrintGridLayoutManagerCTRL As Belroro.net.GridLayoutManagerCTRL
    Friend WithEvents MainGridLayoutManagerCTRL As Belroro.net.GridLayoutManagerCTRL
    Friend WithEvents TransferViewLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents GoodListGL As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents MainGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MainGridLayoutManagerLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PrintGridLayoutManagerLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents InfoGC As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents DateBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SystemDateBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TimeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SerialBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PricingNoBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents UserBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field1Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field2Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Field3Box As DevExpress.XtraEditors.TextEdit
    Friend WithEvents AccountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TasviehDayBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SystemDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AccountLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TimeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PricingNoLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UserLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field2Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field1Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field3Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TasviehDayLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SerialLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RePricingBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RePricingBTNLay As DevExpress.XtraLayout.LayoutControlItem
End Class
