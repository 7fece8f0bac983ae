<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ViewInventoryForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewInventoryForm))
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
        Me.TotalItemsBox = New System.Windows.Forms.Label()
        Me.TotalWeightBox = New System.Windows.Forms.Label()
        Me.InventoryNoBox = New System.Windows.Forms.Label()
        Me.InvoiceViewLC = New DevExpress.XtraLayout.LayoutControl()
        Me.Field5Box = New System.Windows.Forms.Label()
        Me.Field1Box = New System.Windows.Forms.Label()
        Me.Field3Box = New System.Windows.Forms.Label()
        Me.DistributorBox = New System.Windows.Forms.Label()
        Me.UserBox = New System.Windows.Forms.Label()
        Me.SerialLbl = New System.Windows.Forms.Label()
        Me.DriverBox = New System.Windows.Forms.Label()
        Me.Field4Box = New System.Windows.Forms.Label()
        Me.SystemDateBox = New System.Windows.Forms.Label()
        Me.TimeBox = New System.Windows.Forms.Label()
        Me.Field2Box = New System.Windows.Forms.Label()
        Me.DateBox = New System.Windows.Forms.Label()
        Me.CommentBox = New System.Windows.Forms.Label()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.GoodsListGL = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.MainGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MainGridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PrintGridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.PriceGL = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TotalWeightLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TotalItemsLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field2Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field4Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field5Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field3Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SystemDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SerialLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TimeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InvoiceNoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Field1Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.UserLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DriverLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DistributorLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FormCustomiser1 = New Global.PelvaVel.FormCustomiser(Me.components)
        Me.AmaniIndicator = New System.Windows.Forms.Label()
        Me.TempIndicator = New System.Windows.Forms.Label()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Menu1.SuspendLayout()
        CType(Me.InvoiceViewLC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.InvoiceViewLC.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodsListGL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PriceGL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalWeightLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalItemsLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field2Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field4Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field5Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field3Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SystemDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SerialLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceNoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Field1Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DriverLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DistributorLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainGrid
        '
        resources.ApplyResources(Me.MainGrid, "MainGrid")
        '
        '
        '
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
        'TotalItemsBox
        '
        resources.ApplyResources(Me.TotalItemsBox, "TotalItemsBox")
        Me.TotalItemsBox.BackColor = System.Drawing.Color.White
        Me.TotalItemsBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TotalItemsBox.Name = "TotalItemsBox"
        '
        'TotalWeightBox
        '
        resources.ApplyResources(Me.TotalWeightBox, "TotalWeightBox")
        Me.TotalWeightBox.BackColor = System.Drawing.Color.White
        Me.TotalWeightBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TotalWeightBox.Name = "TotalWeightBox"
        '
        'InventoryNoBox
        '
        Me.InventoryNoBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.InventoryNoBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.InventoryNoBox, "InventoryNoBox")
        Me.InventoryNoBox.Name = "InventoryNoBox"
        '
        'InvoiceViewLC
        '
        Me.InvoiceViewLC.Controls.Add(Me.Field5Box)
        Me.InvoiceViewLC.Controls.Add(Me.Field1Box)
        Me.InvoiceViewLC.Controls.Add(Me.Field3Box)
        Me.InvoiceViewLC.Controls.Add(Me.DistributorBox)
        Me.InvoiceViewLC.Controls.Add(Me.UserBox)
        Me.InvoiceViewLC.Controls.Add(Me.InventoryNoBox)
        Me.InvoiceViewLC.Controls.Add(Me.SerialLbl)
        Me.InvoiceViewLC.Controls.Add(Me.DriverBox)
        Me.InvoiceViewLC.Controls.Add(Me.Field4Box)
        Me.InvoiceViewLC.Controls.Add(Me.SystemDateBox)
        Me.InvoiceViewLC.Controls.Add(Me.TimeBox)
        Me.InvoiceViewLC.Controls.Add(Me.Field2Box)
        Me.InvoiceViewLC.Controls.Add(Me.DateBox)
        Me.InvoiceViewLC.Controls.Add(Me.MainGrid)
        Me.InvoiceViewLC.Controls.Add(Me.PrintGridLayoutManagerCTRL)
        Me.InvoiceViewLC.Controls.Add(Me.MainGridLayoutManagerCTRL)
        Me.InvoiceViewLC.Controls.Add(Me.TotalWeightBox)
        Me.InvoiceViewLC.Controls.Add(Me.TotalItemsBox)
        Me.InvoiceViewLC.Controls.Add(Me.CommentBox)
        resources.ApplyResources(Me.InvoiceViewLC, "InvoiceViewLC")
        Me.InvoiceViewLC.Name = "InvoiceViewLC"
        Me.InvoiceViewLC.OptionsView.RightToLeftMirroringApplied = True
        Me.InvoiceViewLC.Root = Me.LayoutControlGroup1
        '
        'Field5Box
        '
        Me.Field5Box.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Field5Box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Field5Box, "Field5Box")
        Me.Field5Box.Name = "Field5Box"
        '
        'Field1Box
        '
        Me.Field1Box.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Field1Box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Field1Box, "Field1Box")
        Me.Field1Box.Name = "Field1Box"
        '
        'Field3Box
        '
        Me.Field3Box.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Field3Box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.Field3Box, "Field3Box")
        Me.Field3Box.Name = "Field3Box"
        '
        'DistributorBox
        '
        Me.DistributorBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DistributorBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.DistributorBox, "DistributorBox")
        Me.DistributorBox.Name = "DistributorBox"
        '
        'UserBox
        '
        Me.UserBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.UserBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.UserBox, "UserBox")
        Me.UserBox.Name = "UserBox"
        '
        'SerialLbl
        '
        Me.SerialLbl.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SerialLbl.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.SerialLbl, "SerialLbl")
        Me.SerialLbl.Name = "SerialLbl"
        '
        'DriverBox
        '
        resources.ApplyResources(Me.DriverBox, "DriverBox")
        Me.DriverBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.DriverBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DriverBox.Name = "DriverBox"
        '
        'Field4Box
        '
        resources.ApplyResources(Me.Field4Box, "Field4Box")
        Me.Field4Box.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Field4Box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Field4Box.Name = "Field4Box"
        '
        'SystemDateBox
        '
        Me.SystemDateBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.SystemDateBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.SystemDateBox, "SystemDateBox")
        Me.SystemDateBox.Name = "SystemDateBox"
        '
        'TimeBox
        '
        Me.TimeBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TimeBox.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        resources.ApplyResources(Me.TimeBox, "TimeBox")
        Me.TimeBox.Name = "TimeBox"
        '
        'Field2Box
        '
        resources.ApplyResources(Me.Field2Box, "Field2Box")
        Me.Field2Box.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Field2Box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Field2Box.Name = "Field2Box"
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
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.GoodsListGL, Me.PriceGL, Me.LayoutControlGroup5})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1389, 614)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'GoodsListGL
        '
        Me.GoodsListGL.AppearanceGroup.Options.UseTextOptions = True
        Me.GoodsListGL.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GoodsListGL.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MainGridLay, Me.MainGridLayoutManagerLay, Me.PrintGridLayoutManagerLay, Me.EmptySpaceItem1})
        Me.GoodsListGL.Location = New System.Drawing.Point(0, 168)
        Me.GoodsListGL.Name = "GoodsListGL"
        Me.GoodsListGL.Size = New System.Drawing.Size(1369, 368)
        resources.ApplyResources(Me.GoodsListGL, "GoodsListGL")
        Me.GoodsListGL.TextLocation = DevExpress.Utils.Locations.Top
        '
        'MainGridLay
        '
        Me.MainGridLay.Control = Me.MainGrid
        Me.MainGridLay.Location = New System.Drawing.Point(0, 34)
        Me.MainGridLay.Name = "MainGridLay"
        Me.MainGridLay.Size = New System.Drawing.Size(1320, 311)
        Me.MainGridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.MainGridLay.TextVisible = False
        '
        'MainGridLayoutManagerLay
        '
        Me.MainGridLayoutManagerLay.Control = Me.MainGridLayoutManagerCTRL
        Me.MainGridLayoutManagerLay.Location = New System.Drawing.Point(1216, 0)
        Me.MainGridLayoutManagerLay.MaxSize = New System.Drawing.Size(104, 34)
        Me.MainGridLayoutManagerLay.MinSize = New System.Drawing.Size(104, 34)
        Me.MainGridLayoutManagerLay.Name = "MainGridLayoutManagerLay"
        Me.MainGridLayoutManagerLay.Size = New System.Drawing.Size(104, 34)
        Me.MainGridLayoutManagerLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.MainGridLayoutManagerLay.TextSize = New System.Drawing.Size(0, 0)
        Me.MainGridLayoutManagerLay.TextVisible = False
        '
        'PrintGridLayoutManagerLay
        '
        Me.PrintGridLayoutManagerLay.Control = Me.PrintGridLayoutManagerCTRL
        Me.PrintGridLayoutManagerLay.Location = New System.Drawing.Point(1112, 0)
        Me.PrintGridLayoutManagerLay.MaxSize = New System.Drawing.Size(104, 34)
        Me.PrintGridLayoutManagerLay.MinSize = New System.Drawing.Size(104, 34)
        Me.PrintGridLayoutManagerLay.Name = "PrintGridLayoutManagerLay"
        Me.PrintGridLayoutManagerLay.Size = New System.Drawing.Size(104, 34)
        Me.PrintGridLayoutManagerLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.PrintGridLayoutManagerLay.TextSize = New System.Drawing.Size(0, 0)
        Me.PrintGridLayoutManagerLay.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(1112, 34)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'PriceGL
        '
        Me.PriceGL.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TotalWeightLay, Me.TotalItemsLay, Me.EmptySpaceItem3, Me.EmptySpaceItem4})
        Me.PriceGL.Location = New System.Drawing.Point(0, 536)
        Me.PriceGL.Name = "PriceGL"
        Me.PriceGL.Size = New System.Drawing.Size(1369, 58)
        resources.ApplyResources(Me.PriceGL, "PriceGL")
        Me.PriceGL.TextLocation = DevExpress.Utils.Locations.Top
        Me.PriceGL.TextVisible = False
        '
        'TotalWeightLay
        '
        Me.TotalWeightLay.Control = Me.TotalWeightBox
        Me.TotalWeightLay.Location = New System.Drawing.Point(779, 0)
        Me.TotalWeightLay.MaxSize = New System.Drawing.Size(280, 34)
        Me.TotalWeightLay.MinSize = New System.Drawing.Size(280, 34)
        Me.TotalWeightLay.Name = "TotalWeightLay"
        Me.TotalWeightLay.Size = New System.Drawing.Size(280, 34)
        Me.TotalWeightLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.TotalWeightLay, "TotalWeightLay")
        Me.TotalWeightLay.TextSize = New System.Drawing.Size(60, 17)
        '
        'TotalItemsLay
        '
        Me.TotalItemsLay.Control = Me.TotalItemsBox
        Me.TotalItemsLay.Location = New System.Drawing.Point(1059, 0)
        Me.TotalItemsLay.MaxSize = New System.Drawing.Size(286, 34)
        Me.TotalItemsLay.MinSize = New System.Drawing.Size(286, 34)
        Me.TotalItemsLay.Name = "TotalItemsLay"
        Me.TotalItemsLay.Size = New System.Drawing.Size(286, 34)
        Me.TotalItemsLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.TotalItemsLay, "TotalItemsLay")
        Me.TotalItemsLay.TextSize = New System.Drawing.Size(60, 17)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(779, 15)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 15)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(779, 19)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.AppearanceGroup.Options.UseTextOptions = True
        Me.LayoutControlGroup5.AppearanceGroup.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.DateLay, Me.Field2Lay, Me.Field4Lay, Me.CommentLay, Me.Field5Lay, Me.Field3Lay, Me.SystemDateLay, Me.SerialLay, Me.TimeLay, Me.InvoiceNoLay, Me.Field1Lay, Me.UserLay, Me.DriverLay, Me.DistributorLay})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(1369, 168)
        resources.ApplyResources(Me.LayoutControlGroup5, "LayoutControlGroup5")
        Me.LayoutControlGroup5.TextLocation = DevExpress.Utils.Locations.Top
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.Location = New System.Drawing.Point(1025, 0)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(295, 58)
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.TextSize = New System.Drawing.Size(60, 17)
        '
        'Field2Lay
        '
        Me.Field2Lay.Control = Me.Field2Box
        resources.ApplyResources(Me.Field2Lay, "Field2Lay")
        Me.Field2Lay.Location = New System.Drawing.Point(689, 58)
        Me.Field2Lay.Name = "Field2Lay"
        Me.Field2Lay.Size = New System.Drawing.Size(631, 29)
        Me.Field2Lay.TextSize = New System.Drawing.Size(60, 17)
        '
        'Field4Lay
        '
        Me.Field4Lay.Control = Me.Field4Box
        Me.Field4Lay.Location = New System.Drawing.Point(689, 87)
        Me.Field4Lay.Name = "Field4Lay"
        Me.Field4Lay.Size = New System.Drawing.Size(631, 29)
        resources.ApplyResources(Me.Field4Lay, "Field4Lay")
        Me.Field4Lay.TextSize = New System.Drawing.Size(60, 17)
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(0, 116)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(1320, 29)
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.TextSize = New System.Drawing.Size(60, 17)
        '
        'Field5Lay
        '
        Me.Field5Lay.Control = Me.Field5Box
        Me.Field5Lay.Location = New System.Drawing.Point(409, 87)
        Me.Field5Lay.MaxSize = New System.Drawing.Size(280, 0)
        Me.Field5Lay.MinSize = New System.Drawing.Size(280, 29)
        Me.Field5Lay.Name = "Field5Lay"
        Me.Field5Lay.Size = New System.Drawing.Size(280, 29)
        Me.Field5Lay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.Field5Lay, "Field5Lay")
        Me.Field5Lay.TextSize = New System.Drawing.Size(60, 17)
        '
        'Field3Lay
        '
        Me.Field3Lay.Control = Me.Field3Box
        Me.Field3Lay.Location = New System.Drawing.Point(409, 58)
        Me.Field3Lay.MaxSize = New System.Drawing.Size(280, 0)
        Me.Field3Lay.MinSize = New System.Drawing.Size(280, 29)
        Me.Field3Lay.Name = "Field3Lay"
        Me.Field3Lay.Size = New System.Drawing.Size(280, 29)
        Me.Field3Lay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.Field3Lay, "Field3Lay")
        Me.Field3Lay.TextSize = New System.Drawing.Size(60, 17)
        '
        'SystemDateLay
        '
        Me.SystemDateLay.Control = Me.SystemDateBox
        Me.SystemDateLay.Location = New System.Drawing.Point(689, 29)
        Me.SystemDateLay.MaxSize = New System.Drawing.Size(336, 0)
        Me.SystemDateLay.MinSize = New System.Drawing.Size(336, 29)
        Me.SystemDateLay.Name = "SystemDateLay"
        Me.SystemDateLay.Size = New System.Drawing.Size(336, 29)
        Me.SystemDateLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.SystemDateLay, "SystemDateLay")
        Me.SystemDateLay.TextSize = New System.Drawing.Size(60, 17)
        '
        'SerialLay
        '
        Me.SerialLay.Control = Me.SerialLbl
        Me.SerialLay.Location = New System.Drawing.Point(689, 0)
        Me.SerialLay.MaxSize = New System.Drawing.Size(336, 0)
        Me.SerialLay.MinSize = New System.Drawing.Size(336, 29)
        Me.SerialLay.Name = "SerialLay"
        Me.SerialLay.Size = New System.Drawing.Size(336, 29)
        Me.SerialLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.SerialLay, "SerialLay")
        Me.SerialLay.TextSize = New System.Drawing.Size(60, 17)
        '
        'TimeLay
        '
        Me.TimeLay.Control = Me.TimeBox
        Me.TimeLay.Location = New System.Drawing.Point(409, 29)
        Me.TimeLay.MaxSize = New System.Drawing.Size(280, 0)
        Me.TimeLay.MinSize = New System.Drawing.Size(280, 29)
        Me.TimeLay.Name = "TimeLay"
        Me.TimeLay.Size = New System.Drawing.Size(280, 29)
        Me.TimeLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.TimeLay, "TimeLay")
        Me.TimeLay.TextSize = New System.Drawing.Size(60, 17)
        '
        'InvoiceNoLay
        '
        Me.InvoiceNoLay.Control = Me.InventoryNoBox
        Me.InvoiceNoLay.Location = New System.Drawing.Point(409, 0)
        Me.InvoiceNoLay.MaxSize = New System.Drawing.Size(280, 0)
        Me.InvoiceNoLay.MinSize = New System.Drawing.Size(280, 29)
        Me.InvoiceNoLay.Name = "InvoiceNoLay"
        Me.InvoiceNoLay.Size = New System.Drawing.Size(280, 29)
        Me.InvoiceNoLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.InvoiceNoLay, "InvoiceNoLay")
        Me.InvoiceNoLay.TextSize = New System.Drawing.Size(60, 17)
        '
        'Field1Lay
        '
        Me.Field1Lay.Control = Me.Field1Box
        Me.Field1Lay.Location = New System.Drawing.Point(0, 29)
        Me.Field1Lay.MaxSize = New System.Drawing.Size(409, 0)
        Me.Field1Lay.MinSize = New System.Drawing.Size(409, 29)
        Me.Field1Lay.Name = "Field1Lay"
        Me.Field1Lay.Size = New System.Drawing.Size(409, 29)
        Me.Field1Lay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.Field1Lay, "Field1Lay")
        Me.Field1Lay.TextSize = New System.Drawing.Size(60, 17)
        '
        'UserLay
        '
        Me.UserLay.Control = Me.UserBox
        Me.UserLay.Location = New System.Drawing.Point(0, 0)
        Me.UserLay.MaxSize = New System.Drawing.Size(409, 0)
        Me.UserLay.MinSize = New System.Drawing.Size(409, 29)
        Me.UserLay.Name = "UserLay"
        Me.UserLay.Size = New System.Drawing.Size(409, 29)
        Me.UserLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.UserLay, "UserLay")
        Me.UserLay.TextSize = New System.Drawing.Size(60, 17)
        '
        'DriverLay
        '
        Me.DriverLay.Control = Me.DriverBox
        Me.DriverLay.Location = New System.Drawing.Point(0, 58)
        Me.DriverLay.MaxSize = New System.Drawing.Size(409, 0)
        Me.DriverLay.MinSize = New System.Drawing.Size(409, 29)
        Me.DriverLay.Name = "DriverLay"
        Me.DriverLay.Size = New System.Drawing.Size(409, 29)
        Me.DriverLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.DriverLay, "DriverLay")
        Me.DriverLay.TextSize = New System.Drawing.Size(60, 17)
        '
        'DistributorLay
        '
        Me.DistributorLay.Control = Me.DistributorBox
        Me.DistributorLay.Location = New System.Drawing.Point(0, 87)
        Me.DistributorLay.MaxSize = New System.Drawing.Size(409, 0)
        Me.DistributorLay.MinSize = New System.Drawing.Size(409, 29)
        Me.DistributorLay.Name = "DistributorLay"
        Me.DistributorLay.Size = New System.Drawing.Size(409, 29)
        Me.DistributorLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.DistributorLay, "DistributorLay")
        Me.DistributorLay.TextSize = New System.Drawing.Size(60, 17)
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'AmaniIndicator
        '
        Me.AmaniIndicator.BackColor = System.Drawing.Color.Yellow
        resources.ApplyResources(Me.AmaniIndicator, "AmaniIndicator")
        Me.AmaniIndicator.Name = "AmaniIndicator"
        '
        'TempIndicator
        '
        Me.TempIndicator.BackColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.TempIndicator, "TempIndicator")
        Me.TempIndicator.Name = "TempIndicator"
        '
        'ViewInventoryForm
        '
        Me.Appearance.Options.UseFont = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.InvoiceViewLC)
        Me.Controls.Add(Me.TempIndicator)
        Me.Controls.Add(Me.AmaniIndicator)
        Me.Controls.Add(Me.Menu1)
        Me.MainMenuStrip = Me.Menu1
        Me.MaximizeBox = False
        Me.Name = "ViewInventoryForm"
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Menu1.ResumeLayout(False)
        Me.Menu1.PerformLayout()
        CType(Me.InvoiceViewLC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.InvoiceViewLC.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodsListGL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PriceGL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalWeightLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalItemsLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field2Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field4Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field5Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field3Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SystemDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SerialLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceNoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Field1Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DriverLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DistributorLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Menu1 As CustomMenuStrip
    Friend WithEvents عملیاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چاپToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TotalWeightBox As Label
    Friend WithEvents TotalItemsBox As Label
    Friend WithEvents InventoryNoBox As Label
    Friend WithEvents UserBox As Label
    Friend WithEvents DateBox As Label
    Friend WithEvents CommentBox As Label
    Friend WithEvents Field3Box As Label
    Friend WithEvents TimeBox As Label
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents MainGridLayoutManagerCTRL As GridLayoutManagerCTRL
    Friend WithEvents SystemDateBox As Label
    Friend WithEvents Field2Box As Label
    Friend WithEvents FormCustomiser1 As Global.PelvaVel.FormCustomiser
    Friend WithEvents SelectPrintLayoutM As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents PrintLayoutsManagerM As ToolStripMenuItem
    Friend WithEvents SerialLbl As Label
    Friend WithEvents تغییرToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents TempIndicator As Label
    Friend WithEvents AmaniIndicator As Label
    Friend WithEvents مشاهدهسندToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents PrintGridLayoutManagerCTRL As GridLayoutManagerCTRL
    Friend WithEvents Field5Box As Label
    Friend WithEvents Field4Box As Label
    Friend WithEvents Field1Box As Label
    Friend WithEvents DistributorBox As Label
    Friend WithEvents DriverBox As Label
    Friend WithEvents InvoiceViewLC As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents GoodsListGL As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents MainGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MainGridLayoutManagerLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PrintGridLayoutManagerLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents PriceGL As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TotalWeightLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TotalItemsLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field2Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field4Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field5Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field3Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SystemDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SerialLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TimeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceNoLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Field1Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents UserLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DriverLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DistributorLay As DevExpress.XtraLayout.LayoutControlItem
End Class
