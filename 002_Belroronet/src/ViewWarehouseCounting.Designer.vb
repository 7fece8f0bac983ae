<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewWarehouseCounting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewWarehouseCounting))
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
        Me.AdditionalQtyTXT = New DevExpress.XtraEditors.TextEdit()
        Me.AdditionalAmountTXT = New DevExpress.XtraEditors.TextEdit()
        Me.DeficitQtyTXT = New DevExpress.XtraEditors.TextEdit()
        Me.DeficitAmountTXT = New DevExpress.XtraEditors.TextEdit()
        Me.EditDateTXT = New DevExpress.XtraEditors.TextEdit()
        Me.RegTimeTXT = New DevExpress.XtraEditors.TextEdit()
        Me.EditUserTXT = New DevExpress.XtraEditors.TextEdit()
        Me.CommandTXT = New DevExpress.XtraEditors.TextEdit()
        Me.RegUserTXT = New DevExpress.XtraEditors.TextEdit()
        Me.EditTimeTXT = New DevExpress.XtraEditors.TextEdit()
        Me.DateTXT = New DevExpress.XtraEditors.TextEdit()
        Me.TimeTXT = New DevExpress.XtraEditors.TextEdit()
        Me.CodeTXT = New DevExpress.XtraEditors.TextEdit()
        Me.RegDateTXT = New DevExpress.XtraEditors.TextEdit()
        Me.IdTXT = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.GoodListGL = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.MainGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MainGridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PrintGridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.InfoGC = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.IdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RegUserLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RegDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TimeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EditUserLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EditDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RegTimeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EditTimeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.DeficitAmountLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AdditionalAmountLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DeficitQtyLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AdditionalQtyLay = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menu1.SuspendLayout()
        CType(Me.TransferViewLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TransferViewLayout.SuspendLayout()
        CType(Me.AdditionalQtyTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdditionalAmountTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeficitQtyTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeficitAmountTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EditDateTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RegTimeTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EditUserTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RegUserTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EditTimeTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodeTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RegDateTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IdTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodListGL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InfoGC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RegUserLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RegDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EditUserLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EditDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RegTimeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EditTimeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeficitAmountLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdditionalAmountLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeficitQtyLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdditionalQtyLay, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TransferViewLayout.Controls.Add(Me.AdditionalQtyTXT)
        Me.TransferViewLayout.Controls.Add(Me.AdditionalAmountTXT)
        Me.TransferViewLayout.Controls.Add(Me.DeficitQtyTXT)
        Me.TransferViewLayout.Controls.Add(Me.DeficitAmountTXT)
        Me.TransferViewLayout.Controls.Add(Me.EditDateTXT)
        Me.TransferViewLayout.Controls.Add(Me.RegTimeTXT)
        Me.TransferViewLayout.Controls.Add(Me.EditUserTXT)
        Me.TransferViewLayout.Controls.Add(Me.CommandTXT)
        Me.TransferViewLayout.Controls.Add(Me.RegUserTXT)
        Me.TransferViewLayout.Controls.Add(Me.EditTimeTXT)
        Me.TransferViewLayout.Controls.Add(Me.DateTXT)
        Me.TransferViewLayout.Controls.Add(Me.TimeTXT)
        Me.TransferViewLayout.Controls.Add(Me.CodeTXT)
        Me.TransferViewLayout.Controls.Add(Me.RegDateTXT)
        Me.TransferViewLayout.Controls.Add(Me.IdTXT)
        Me.TransferViewLayout.Controls.Add(Me.MainGridLayoutManagerCTRL)
        Me.TransferViewLayout.Controls.Add(Me.PrintGridLayoutManagerCTRL)
        Me.TransferViewLayout.Controls.Add(Me.MainGrid)
        resources.ApplyResources(Me.TransferViewLayout, "TransferViewLayout")
        Me.TransferViewLayout.Name = "TransferViewLayout"
        Me.TransferViewLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.TransferViewLayout.Root = Me.LayoutControlGroup1
        '
        'AdditionalQtyTXT
        '
        resources.ApplyResources(Me.AdditionalQtyTXT, "AdditionalQtyTXT")
        Me.AdditionalQtyTXT.Name = "AdditionalQtyTXT"
        Me.AdditionalQtyTXT.StyleController = Me.TransferViewLayout
        '
        'AdditionalAmountTXT
        '
        resources.ApplyResources(Me.AdditionalAmountTXT, "AdditionalAmountTXT")
        Me.AdditionalAmountTXT.Name = "AdditionalAmountTXT"
        Me.AdditionalAmountTXT.StyleController = Me.TransferViewLayout
        '
        'DeficitQtyTXT
        '
        resources.ApplyResources(Me.DeficitQtyTXT, "DeficitQtyTXT")
        Me.DeficitQtyTXT.Name = "DeficitQtyTXT"
        Me.DeficitQtyTXT.StyleController = Me.TransferViewLayout
        '
        'DeficitAmountTXT
        '
        resources.ApplyResources(Me.DeficitAmountTXT, "DeficitAmountTXT")
        Me.DeficitAmountTXT.Name = "DeficitAmountTXT"
        Me.DeficitAmountTXT.StyleController = Me.TransferViewLayout
        '
        'EditDateTXT
        '
        resources.ApplyResources(Me.EditDateTXT, "EditDateTXT")
        Me.EditDateTXT.Name = "EditDateTXT"
        Me.EditDateTXT.StyleController = Me.TransferViewLayout
        '
        'RegTimeTXT
        '
        resources.ApplyResources(Me.RegTimeTXT, "RegTimeTXT")
        Me.RegTimeTXT.Name = "RegTimeTXT"
        Me.RegTimeTXT.StyleController = Me.TransferViewLayout
        '
        'EditUserTXT
        '
        resources.ApplyResources(Me.EditUserTXT, "EditUserTXT")
        Me.EditUserTXT.Name = "EditUserTXT"
        Me.EditUserTXT.StyleController = Me.TransferViewLayout
        '
        'CommandTXT
        '
        resources.ApplyResources(Me.CommandTXT, "CommandTXT")
        Me.CommandTXT.Name = "CommandTXT"
        Me.CommandTXT.StyleController = Me.TransferViewLayout
        '
        'RegUserTXT
        '
        resources.ApplyResources(Me.RegUserTXT, "RegUserTXT")
        Me.RegUserTXT.Name = "RegUserTXT"
        Me.RegUserTXT.StyleController = Me.TransferViewLayout
        '
        'EditTimeTXT
        '
        resources.ApplyResources(Me.EditTimeTXT, "EditTimeTXT")
        Me.EditTimeTXT.Name = "EditTimeTXT"
        Me.EditTimeTXT.StyleController = Me.TransferViewLayout
        '
        'DateTXT
        '
        resources.ApplyResources(Me.DateTXT, "DateTXT")
        Me.DateTXT.Name = "DateTXT"
        Me.DateTXT.StyleController = Me.TransferViewLayout
        '
        'TimeTXT
        '
        resources.ApplyResources(Me.TimeTXT, "TimeTXT")
        Me.TimeTXT.Name = "TimeTXT"
        Me.TimeTXT.StyleController = Me.TransferViewLayout
        '
        'CodeTXT
        '
        resources.ApplyResources(Me.CodeTXT, "CodeTXT")
        Me.CodeTXT.Name = "CodeTXT"
        Me.CodeTXT.StyleController = Me.TransferViewLayout
        '
        'RegDateTXT
        '
        resources.ApplyResources(Me.RegDateTXT, "RegDateTXT")
        Me.RegDateTXT.Name = "RegDateTXT"
        Me.RegDateTXT.StyleController = Me.TransferViewLayout
        '
        'IdTXT
        '
        resources.ApplyResources(Me.IdTXT, "IdTXT")
        Me.IdTXT.Name = "IdTXT"
        Me.IdTXT.StyleController = Me.TransferViewLayout
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.GoodListGL, Me.InfoGC, Me.LayoutControlGroup2})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1340, 524)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'GoodListGL
        '
        Me.GoodListGL.AppearanceGroup.Options.UseTextOptions = True
        Me.GoodListGL.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GoodListGL.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MainGridLay, Me.MainGridLayoutManagerLay, Me.PrintGridLayoutManagerLay, Me.EmptySpaceItem1})
        Me.GoodListGL.Location = New System.Drawing.Point(0, 127)
        Me.GoodListGL.Name = "GoodListGL"
        Me.GoodListGL.Size = New System.Drawing.Size(1320, 327)
        resources.ApplyResources(Me.GoodListGL, "GoodListGL")
        Me.GoodListGL.TextLocation = DevExpress.Utils.Locations.Top
        '
        'MainGridLay
        '
        Me.MainGridLay.Control = Me.MainGrid
        Me.MainGridLay.Location = New System.Drawing.Point(0, 35)
        Me.MainGridLay.Name = "MainGridLay"
        Me.MainGridLay.Size = New System.Drawing.Size(1271, 269)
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
        Me.InfoGC.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.IdLay, Me.RegUserLay, Me.CodeLay, Me.DateLay, Me.RegDateLay, Me.TimeLay, Me.CommentLay, Me.EditUserLay, Me.EditDateLay, Me.RegTimeLay, Me.EditTimeLay})
        Me.InfoGC.Location = New System.Drawing.Point(0, 0)
        Me.InfoGC.Name = "InfoGC"
        Me.InfoGC.Size = New System.Drawing.Size(1320, 127)
        resources.ApplyResources(Me.InfoGC, "InfoGC")
        Me.InfoGC.TextLocation = DevExpress.Utils.Locations.Top
        '
        'IdLay
        '
        Me.IdLay.Control = Me.IdTXT
        Me.IdLay.Location = New System.Drawing.Point(953, 0)
        Me.IdLay.Name = "IdLay"
        Me.IdLay.Size = New System.Drawing.Size(318, 26)
        resources.ApplyResources(Me.IdLay, "IdLay")
        Me.IdLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'RegUserLay
        '
        Me.RegUserLay.Control = Me.RegUserTXT
        Me.RegUserLay.Location = New System.Drawing.Point(636, 26)
        Me.RegUserLay.Name = "RegUserLay"
        Me.RegUserLay.Size = New System.Drawing.Size(635, 26)
        resources.ApplyResources(Me.RegUserLay, "RegUserLay")
        Me.RegUserLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'CodeLay
        '
        Me.CodeLay.Control = Me.CodeTXT
        Me.CodeLay.Location = New System.Drawing.Point(636, 0)
        Me.CodeLay.Name = "CodeLay"
        Me.CodeLay.Size = New System.Drawing.Size(317, 26)
        resources.ApplyResources(Me.CodeLay, "CodeLay")
        Me.CodeLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateTXT
        Me.DateLay.Location = New System.Drawing.Point(318, 0)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(318, 26)
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'RegDateLay
        '
        Me.RegDateLay.Control = Me.RegDateTXT
        Me.RegDateLay.Location = New System.Drawing.Point(318, 26)
        Me.RegDateLay.Name = "RegDateLay"
        Me.RegDateLay.Size = New System.Drawing.Size(318, 26)
        resources.ApplyResources(Me.RegDateLay, "RegDateLay")
        Me.RegDateLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'TimeLay
        '
        Me.TimeLay.Control = Me.TimeTXT
        Me.TimeLay.Location = New System.Drawing.Point(0, 0)
        Me.TimeLay.Name = "TimeLay"
        Me.TimeLay.Size = New System.Drawing.Size(318, 26)
        resources.ApplyResources(Me.TimeLay, "TimeLay")
        Me.TimeLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommandTXT
        Me.CommentLay.Location = New System.Drawing.Point(0, 78)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(1271, 26)
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'EditUserLay
        '
        Me.EditUserLay.Control = Me.EditUserTXT
        Me.EditUserLay.Location = New System.Drawing.Point(636, 52)
        Me.EditUserLay.Name = "EditUserLay"
        Me.EditUserLay.Size = New System.Drawing.Size(635, 26)
        resources.ApplyResources(Me.EditUserLay, "EditUserLay")
        Me.EditUserLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'EditDateLay
        '
        Me.EditDateLay.Control = Me.EditDateTXT
        Me.EditDateLay.Location = New System.Drawing.Point(318, 52)
        Me.EditDateLay.Name = "EditDateLay"
        Me.EditDateLay.Size = New System.Drawing.Size(318, 26)
        resources.ApplyResources(Me.EditDateLay, "EditDateLay")
        Me.EditDateLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'RegTimeLay
        '
        Me.RegTimeLay.Control = Me.RegTimeTXT
        Me.RegTimeLay.Location = New System.Drawing.Point(0, 26)
        Me.RegTimeLay.Name = "RegTimeLay"
        Me.RegTimeLay.Size = New System.Drawing.Size(318, 26)
        resources.ApplyResources(Me.RegTimeLay, "RegTimeLay")
        Me.RegTimeLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'EditTimeLay
        '
        Me.EditTimeLay.Control = Me.EditTimeTXT
        Me.EditTimeLay.Location = New System.Drawing.Point(0, 52)
        Me.EditTimeLay.Name = "EditTimeLay"
        Me.EditTimeLay.Size = New System.Drawing.Size(318, 26)
        resources.ApplyResources(Me.EditTimeLay, "EditTimeLay")
        Me.EditTimeLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.DeficitAmountLay, Me.AdditionalAmountLay, Me.DeficitQtyLay, Me.AdditionalQtyLay})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 454)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(1320, 50)
        Me.LayoutControlGroup2.TextVisible = False
        '
        'DeficitAmountLay
        '
        Me.DeficitAmountLay.Control = Me.DeficitAmountTXT
        Me.DeficitAmountLay.Location = New System.Drawing.Point(866, 0)
        Me.DeficitAmountLay.Name = "DeficitAmountLay"
        Me.DeficitAmountLay.Size = New System.Drawing.Size(430, 26)
        resources.ApplyResources(Me.DeficitAmountLay, "DeficitAmountLay")
        Me.DeficitAmountLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'AdditionalAmountLay
        '
        Me.AdditionalAmountLay.Control = Me.AdditionalAmountTXT
        Me.AdditionalAmountLay.Location = New System.Drawing.Point(188, 0)
        Me.AdditionalAmountLay.Name = "AdditionalAmountLay"
        Me.AdditionalAmountLay.Size = New System.Drawing.Size(499, 26)
        resources.ApplyResources(Me.AdditionalAmountLay, "AdditionalAmountLay")
        Me.AdditionalAmountLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'DeficitQtyLay
        '
        Me.DeficitQtyLay.Control = Me.DeficitQtyTXT
        Me.DeficitQtyLay.Location = New System.Drawing.Point(687, 0)
        Me.DeficitQtyLay.Name = "DeficitQtyLay"
        Me.DeficitQtyLay.Size = New System.Drawing.Size(179, 26)
        resources.ApplyResources(Me.DeficitQtyLay, "DeficitQtyLay")
        Me.DeficitQtyLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'AdditionalQtyLay
        '
        Me.AdditionalQtyLay.Control = Me.AdditionalQtyTXT
        Me.AdditionalQtyLay.Location = New System.Drawing.Point(0, 0)
        Me.AdditionalQtyLay.Name = "AdditionalQtyLay"
        Me.AdditionalQtyLay.Size = New System.Drawing.Size(188, 26)
        resources.ApplyResources(Me.AdditionalQtyLay, "AdditionalQtyLay")
        Me.AdditionalQtyLay.TextSize = New System.Drawing.Size(97, 17)
        '
        'ViewWarehouseCounting
        '
        Me.Appearance.Options.UseFont = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TransferViewLayout)
        Me.Controls.Add(Me.Menu1)
        Me.MainMenuStrip = Me.Menu1
        Me.MaximizeBox = False
        Me.Name = "ViewWarehouseCounting"
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menu1.ResumeLayout(False)
        Me.Menu1.PerformLayout()
        CType(Me.TransferViewLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TransferViewLayout.ResumeLayout(False)
        CType(Me.AdditionalQtyTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdditionalAmountTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeficitQtyTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeficitAmountTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EditDateTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RegTimeTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EditUserTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RegUserTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EditTimeTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodeTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RegDateTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IdTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodListGL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InfoGC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RegUserLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RegDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EditUserLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EditDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RegTimeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EditTimeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeficitAmountLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdditionalAmountLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeficitQtyLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdditionalQtyLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Menu1 As CustomMenuStrip
    Friend WithEvents عملیاتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents چاپToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents SelectPrintLayoutM As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents PrintLayoutsManagerM As ToolStripMenuItem
    Friend WithEvents تغییرToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents مشاهدهسندToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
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
    Friend WithEvents AdditionalQtyTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents AdditionalAmountTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DeficitQtyTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DeficitAmountTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents EditDateTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RegTimeTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents EditUserTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CommandTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RegUserTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents EditTimeTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TimeTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CodeTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RegDateTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents IdTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents IdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RegUserLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RegDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TimeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EditUserLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EditDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RegTimeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EditTimeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents DeficitAmountLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AdditionalAmountLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AdditionalQtyLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DeficitQtyLay As DevExpress.XtraLayout.LayoutControlItem
End Class
