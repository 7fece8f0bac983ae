<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewFactorForm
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewFactorForm))
    Me.PrintGridLayoutManagerCTRL = New Belroro.net.GridLayoutManagerCTRL()
    Me.MainGridLayoutManagerCTRL = New Belroro.net.GridLayoutManagerCTRL()
    Me.MainGrid = New DevExpress.XtraGrid.GridControl()
    Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
    Me.OtherGrid = New DevExpress.XtraGrid.GridControl()
    Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
    Me.OtherGridLayoutManagerCTRL = New Belroro.net.GridLayoutManagerCTRL()
    Me.Menu1 = New Belroro.net.CustomMenuStrip()
    Me.عملیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.تغییرToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
    Me.چاپToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
    Me.مشاهدهسندToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
    Me.SelectPrintLayoutM = New System.Windows.Forms.ToolStripMenuItem()
    Me.PrintLayoutsManagerM = New System.Windows.Forms.ToolStripMenuItem()
    Me.FactorTotalBox = New DevExpress.XtraEditors.TextEdit()
    Me.InvoiceViewLC = New DevExpress.XtraLayout.LayoutControl()
    Me.ProjectBox = New DevExpress.XtraEditors.TextEdit()
    Me.MaliatAmountBox = New DevExpress.XtraEditors.TextEdit()
    Me.OtherTotalBox = New DevExpress.XtraEditors.TextEdit()
    Me.KalaTotalBox = New DevExpress.XtraEditors.TextEdit()
    Me.NameBox = New DevExpress.XtraEditors.TextEdit()
    Me.SerialBox = New DevExpress.XtraEditors.TextEdit()
    Me.InvoiceNoBox = New DevExpress.XtraEditors.TextEdit()
    Me.UserBox = New DevExpress.XtraEditors.TextEdit()
    Me.DateBox = New DevExpress.XtraEditors.TextEdit()
    Me.SystemDateBox = New DevExpress.XtraEditors.TextEdit()
    Me.TimeBox = New DevExpress.XtraEditors.TextEdit()
    Me.SettlementTypeBox = New DevExpress.XtraEditors.TextEdit()
    Me.VisitorBox = New DevExpress.XtraEditors.TextEdit()
    Me.VisitorPerBox = New DevExpress.XtraEditors.TextEdit()
    Me.DriverBox = New DevExpress.XtraEditors.TextEdit()
    Me.VisitorBox2 = New DevExpress.XtraEditors.TextEdit()
    Me.VisitorPerBox2 = New DevExpress.XtraEditors.TextEdit()
    Me.DistributorBox = New DevExpress.XtraEditors.TextEdit()
    Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
    Me.TotalItemsBox = New DevExpress.XtraEditors.TextEdit()
    Me.TotalWeightBox = New DevExpress.XtraEditors.TextEdit()
    Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
    Me.GoodsListGL = New DevExpress.XtraLayout.LayoutControlGroup()
    Me.MainGridLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.MainGridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.PrintGridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
    Me.OtherGL = New DevExpress.XtraLayout.LayoutControlGroup()
    Me.OtherGridLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.OtherGridLayoutManagerLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
    Me.PriceGL = New DevExpress.XtraLayout.LayoutControlGroup()
    Me.FactorTotalLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.MaliatAmountLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.OtherTotalLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.KalaTotalLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
    Me.TotalItemsLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.TotalWeightLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
    Me.NameBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.SerialLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.InvoiceNoLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.UserLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.SystemDateLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.TimeLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.SettlementTypeLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.VisitorLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.VisitorPerLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.DriverLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.Visitor2Lay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.VisitorPer2Lay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.DistributorLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.ProjectLay = New DevExpress.XtraLayout.LayoutControlItem()
    Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
    Me.SplitterItem2 = New DevExpress.XtraLayout.SplitterItem()
    Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
    Me.AmaniIndicator = New System.Windows.Forms.Label()
    Me.TempIndicator = New System.Windows.Forms.Label()
    CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.OtherGrid, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Menu1.SuspendLayout()
    CType(Me.FactorTotalBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.InvoiceViewLC, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.InvoiceViewLC.SuspendLayout()
    CType(Me.ProjectBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.MaliatAmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.OtherTotalBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.KalaTotalBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SerialBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.InvoiceNoBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UserBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SystemDateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TimeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SettlementTypeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.VisitorBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.VisitorPerBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DriverBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.VisitorBox2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.VisitorPerBox2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DistributorBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TotalItemsBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TotalWeightBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.GoodsListGL, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.MainGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PrintGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.OtherGL, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.OtherGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.OtherGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.PriceGL, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.FactorTotalLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.MaliatAmountLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.OtherTotalLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.KalaTotalLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TotalItemsLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TotalWeightLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.NameBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SerialLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.InvoiceNoLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UserLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SystemDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SettlementTypeLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.VisitorLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.VisitorPerLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DriverLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Visitor2Lay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.VisitorPer2Lay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.DistributorLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'PrintGridLayoutManagerCTRL
    '
    Me.PrintGridLayoutManagerCTRL.BackColor = System.Drawing.Color.Transparent
    resources.ApplyResources(Me.PrintGridLayoutManagerCTRL, "PrintGridLayoutManagerCTRL")
    Me.PrintGridLayoutManagerCTRL.GL = Nothing
    Me.PrintGridLayoutManagerCTRL.GridControl = Nothing
    Me.PrintGridLayoutManagerCTRL.GridInfoObject = Nothing
    Me.PrintGridLayoutManagerCTRL.GridLayoutMenu = Nothing
    Me.PrintGridLayoutManagerCTRL.GridMenuEnable = True
    Me.PrintGridLayoutManagerCTRL.GridMenuVisible = False
    Me.PrintGridLayoutManagerCTRL.GridView = Nothing
    Me.PrintGridLayoutManagerCTRL.HelpMenuVisible = False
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
    Me.MainGridLayoutManagerCTRL.BackColor = System.Drawing.Color.Transparent
    resources.ApplyResources(Me.MainGridLayoutManagerCTRL, "MainGridLayoutManagerCTRL")
    Me.MainGridLayoutManagerCTRL.GL = Nothing
    Me.MainGridLayoutManagerCTRL.GridControl = Me.MainGrid
    Me.MainGridLayoutManagerCTRL.GridInfoObject = Nothing
    Me.MainGridLayoutManagerCTRL.GridLayoutMenu = Nothing
    Me.MainGridLayoutManagerCTRL.GridMenuEnable = True
    Me.MainGridLayoutManagerCTRL.GridMenuVisible = True
    Me.MainGridLayoutManagerCTRL.GridView = Me.GridView1
    Me.MainGridLayoutManagerCTRL.HelpMenuVisible = False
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
    'MainGrid
    '
    Me.MainGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
    resources.ApplyResources(Me.MainGrid, "MainGrid")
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
    'OtherGrid
    '
    Me.OtherGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("OtherGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
    resources.ApplyResources(Me.OtherGrid, "OtherGrid")
    Me.OtherGrid.MainView = Me.GridView2
    Me.OtherGrid.Name = "OtherGrid"
    Me.OtherGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
    '
    'GridView2
    '
    Me.GridView2.DetailHeight = 458
    Me.GridView2.FixedLineWidth = 3
    Me.GridView2.GridControl = Me.OtherGrid
    Me.GridView2.Name = "GridView2"
    '
    'OtherGridLayoutManagerCTRL
    '
    Me.OtherGridLayoutManagerCTRL.BackColor = System.Drawing.Color.Transparent
    resources.ApplyResources(Me.OtherGridLayoutManagerCTRL, "OtherGridLayoutManagerCTRL")
    Me.OtherGridLayoutManagerCTRL.GL = Nothing
    Me.OtherGridLayoutManagerCTRL.GridControl = Me.OtherGrid
    Me.OtherGridLayoutManagerCTRL.GridInfoObject = Nothing
    Me.OtherGridLayoutManagerCTRL.GridLayoutMenu = Nothing
    Me.OtherGridLayoutManagerCTRL.GridMenuEnable = True
    Me.OtherGridLayoutManagerCTRL.GridMenuVisible = True
    Me.OtherGridLayoutManagerCTRL.GridView = Me.GridView2
    Me.OtherGridLayoutManagerCTRL.HelpMenuVisible = False
    Me.OtherGridLayoutManagerCTRL.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Vertical
    Me.OtherGridLayoutManagerCTRL.Name = "OtherGridLayoutManagerCTRL"
    Me.OtherGridLayoutManagerCTRL.NoAutoRowNo = True
    Me.OtherGridLayoutManagerCTRL.PrintMenu = Nothing
    Me.OtherGridLayoutManagerCTRL.PrintMenuVisible = False
    Me.OtherGridLayoutManagerCTRL.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
    Me.OtherGridLayoutManagerCTRL.RefreshMenuVisible = False
    Me.OtherGridLayoutManagerCTRL.RP = Nothing
    Me.OtherGridLayoutManagerCTRL.SearchMenuVisible = False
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
    'FactorTotalBox
    '
    resources.ApplyResources(Me.FactorTotalBox, "FactorTotalBox")
    Me.FactorTotalBox.EnterMoveNextControl = True
    Me.FactorTotalBox.Name = "FactorTotalBox"
    Me.FactorTotalBox.Properties.Appearance.BackColor = CType(resources.GetObject("FactorTotalBox.Properties.Appearance.BackColor"), System.Drawing.Color)
    Me.FactorTotalBox.Properties.Appearance.Font = CType(resources.GetObject("FactorTotalBox.Properties.Appearance.Font"), System.Drawing.Font)
    Me.FactorTotalBox.Properties.Appearance.ForeColor = CType(resources.GetObject("FactorTotalBox.Properties.Appearance.ForeColor"), System.Drawing.Color)
    Me.FactorTotalBox.Properties.Appearance.Options.UseBackColor = True
    Me.FactorTotalBox.Properties.Appearance.Options.UseFont = True
    Me.FactorTotalBox.Properties.Appearance.Options.UseForeColor = True
    Me.FactorTotalBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("FactorTotalBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
    Me.FactorTotalBox.StyleController = Me.InvoiceViewLC
    '
    'InvoiceViewLC
    '
    Me.InvoiceViewLC.Controls.Add(Me.ProjectBox)
    Me.InvoiceViewLC.Controls.Add(Me.FactorTotalBox)
    Me.InvoiceViewLC.Controls.Add(Me.MaliatAmountBox)
    Me.InvoiceViewLC.Controls.Add(Me.OtherGrid)
    Me.InvoiceViewLC.Controls.Add(Me.OtherGridLayoutManagerCTRL)
    Me.InvoiceViewLC.Controls.Add(Me.MainGrid)
    Me.InvoiceViewLC.Controls.Add(Me.PrintGridLayoutManagerCTRL)
    Me.InvoiceViewLC.Controls.Add(Me.MainGridLayoutManagerCTRL)
    Me.InvoiceViewLC.Controls.Add(Me.OtherTotalBox)
    Me.InvoiceViewLC.Controls.Add(Me.KalaTotalBox)
    Me.InvoiceViewLC.Controls.Add(Me.NameBox)
    Me.InvoiceViewLC.Controls.Add(Me.SerialBox)
    Me.InvoiceViewLC.Controls.Add(Me.InvoiceNoBox)
    Me.InvoiceViewLC.Controls.Add(Me.UserBox)
    Me.InvoiceViewLC.Controls.Add(Me.DateBox)
    Me.InvoiceViewLC.Controls.Add(Me.SystemDateBox)
    Me.InvoiceViewLC.Controls.Add(Me.TimeBox)
    Me.InvoiceViewLC.Controls.Add(Me.SettlementTypeBox)
    Me.InvoiceViewLC.Controls.Add(Me.VisitorBox)
    Me.InvoiceViewLC.Controls.Add(Me.VisitorPerBox)
    Me.InvoiceViewLC.Controls.Add(Me.DriverBox)
    Me.InvoiceViewLC.Controls.Add(Me.VisitorBox2)
    Me.InvoiceViewLC.Controls.Add(Me.VisitorPerBox2)
    Me.InvoiceViewLC.Controls.Add(Me.DistributorBox)
    Me.InvoiceViewLC.Controls.Add(Me.CommentBox)
    Me.InvoiceViewLC.Controls.Add(Me.TotalItemsBox)
    Me.InvoiceViewLC.Controls.Add(Me.TotalWeightBox)
    resources.ApplyResources(Me.InvoiceViewLC, "InvoiceViewLC")
    Me.InvoiceViewLC.Name = "InvoiceViewLC"
    Me.InvoiceViewLC.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(358, 24, 812, 500)
    Me.InvoiceViewLC.OptionsView.RightToLeftMirroringApplied = True
    Me.InvoiceViewLC.Root = Me.LayoutControlGroup1
    '
    'ProjectBox
    '
    resources.ApplyResources(Me.ProjectBox, "ProjectBox")
    Me.ProjectBox.Name = "ProjectBox"
    Me.ProjectBox.StyleController = Me.InvoiceViewLC
    '
    'MaliatAmountBox
    '
    resources.ApplyResources(Me.MaliatAmountBox, "MaliatAmountBox")
    Me.MaliatAmountBox.EnterMoveNextControl = True
    Me.MaliatAmountBox.Name = "MaliatAmountBox"
    Me.MaliatAmountBox.Properties.Appearance.BackColor = CType(resources.GetObject("MaliatAmountBox.Properties.Appearance.BackColor"), System.Drawing.Color)
    Me.MaliatAmountBox.Properties.Appearance.Font = CType(resources.GetObject("MaliatAmountBox.Properties.Appearance.Font"), System.Drawing.Font)
    Me.MaliatAmountBox.Properties.Appearance.Options.UseBackColor = True
    Me.MaliatAmountBox.Properties.Appearance.Options.UseFont = True
    Me.MaliatAmountBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("MaliatAmountBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
    Me.MaliatAmountBox.StyleController = Me.InvoiceViewLC
    '
    'OtherTotalBox
    '
    resources.ApplyResources(Me.OtherTotalBox, "OtherTotalBox")
    Me.OtherTotalBox.EnterMoveNextControl = True
    Me.OtherTotalBox.Name = "OtherTotalBox"
    Me.OtherTotalBox.Properties.Appearance.BackColor = CType(resources.GetObject("OtherTotalBox.Properties.Appearance.BackColor"), System.Drawing.Color)
    Me.OtherTotalBox.Properties.Appearance.ForeColor = CType(resources.GetObject("OtherTotalBox.Properties.Appearance.ForeColor"), System.Drawing.Color)
    Me.OtherTotalBox.Properties.Appearance.Options.UseBackColor = True
    Me.OtherTotalBox.Properties.Appearance.Options.UseForeColor = True
    Me.OtherTotalBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("OtherTotalBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
    Me.OtherTotalBox.StyleController = Me.InvoiceViewLC
    '
    'KalaTotalBox
    '
    resources.ApplyResources(Me.KalaTotalBox, "KalaTotalBox")
    Me.KalaTotalBox.EnterMoveNextControl = True
    Me.KalaTotalBox.Name = "KalaTotalBox"
    Me.KalaTotalBox.Properties.Appearance.BackColor = CType(resources.GetObject("KalaTotalBox.Properties.Appearance.BackColor"), System.Drawing.Color)
    Me.KalaTotalBox.Properties.Appearance.ForeColor = CType(resources.GetObject("KalaTotalBox.Properties.Appearance.ForeColor"), System.Drawing.Color)
    Me.KalaTotalBox.Properties.Appearance.Options.UseBackColor = True
    Me.KalaTotalBox.Properties.Appearance.Options.UseForeColor = True
    Me.KalaTotalBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("KalaTotalBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
    Me.KalaTotalBox.StyleController = Me.InvoiceViewLC
    '
    'NameBox
    '
    resources.ApplyResources(Me.NameBox, "NameBox")
    Me.NameBox.Name = "NameBox"
    Me.NameBox.StyleController = Me.InvoiceViewLC
    '
    'SerialBox
    '
    resources.ApplyResources(Me.SerialBox, "SerialBox")
    Me.SerialBox.Name = "SerialBox"
    Me.SerialBox.StyleController = Me.InvoiceViewLC
    '
    'InvoiceNoBox
    '
    resources.ApplyResources(Me.InvoiceNoBox, "InvoiceNoBox")
    Me.InvoiceNoBox.Name = "InvoiceNoBox"
    Me.InvoiceNoBox.StyleController = Me.InvoiceViewLC
    '
    'UserBox
    '
    resources.ApplyResources(Me.UserBox, "UserBox")
    Me.UserBox.Name = "UserBox"
    Me.UserBox.StyleController = Me.InvoiceViewLC
    '
    'DateBox
    '
    resources.ApplyResources(Me.DateBox, "DateBox")
    Me.DateBox.Name = "DateBox"
    Me.DateBox.StyleController = Me.InvoiceViewLC
    '
    'SystemDateBox
    '
    resources.ApplyResources(Me.SystemDateBox, "SystemDateBox")
    Me.SystemDateBox.Name = "SystemDateBox"
    Me.SystemDateBox.StyleController = Me.InvoiceViewLC
    '
    'TimeBox
    '
    resources.ApplyResources(Me.TimeBox, "TimeBox")
    Me.TimeBox.Name = "TimeBox"
    Me.TimeBox.StyleController = Me.InvoiceViewLC
    '
    'SettlementTypeBox
    '
    resources.ApplyResources(Me.SettlementTypeBox, "SettlementTypeBox")
    Me.SettlementTypeBox.Name = "SettlementTypeBox"
    Me.SettlementTypeBox.StyleController = Me.InvoiceViewLC
    '
    'VisitorBox
    '
    resources.ApplyResources(Me.VisitorBox, "VisitorBox")
    Me.VisitorBox.Name = "VisitorBox"
    Me.VisitorBox.StyleController = Me.InvoiceViewLC
    '
    'VisitorPerBox
    '
    resources.ApplyResources(Me.VisitorPerBox, "VisitorPerBox")
    Me.VisitorPerBox.Name = "VisitorPerBox"
    Me.VisitorPerBox.StyleController = Me.InvoiceViewLC
    '
    'DriverBox
    '
    resources.ApplyResources(Me.DriverBox, "DriverBox")
    Me.DriverBox.Name = "DriverBox"
    Me.DriverBox.StyleController = Me.InvoiceViewLC
    '
    'VisitorBox2
    '
    resources.ApplyResources(Me.VisitorBox2, "VisitorBox2")
    Me.VisitorBox2.Name = "VisitorBox2"
    Me.VisitorBox2.StyleController = Me.InvoiceViewLC
    '
    'VisitorPerBox2
    '
    resources.ApplyResources(Me.VisitorPerBox2, "VisitorPerBox2")
    Me.VisitorPerBox2.Name = "VisitorPerBox2"
    Me.VisitorPerBox2.StyleController = Me.InvoiceViewLC
    '
    'DistributorBox
    '
    resources.ApplyResources(Me.DistributorBox, "DistributorBox")
    Me.DistributorBox.Name = "DistributorBox"
    Me.DistributorBox.StyleController = Me.InvoiceViewLC
    '
    'CommentBox
    '
    resources.ApplyResources(Me.CommentBox, "CommentBox")
    Me.CommentBox.Name = "CommentBox"
    Me.CommentBox.StyleController = Me.InvoiceViewLC
    '
    'TotalItemsBox
    '
    resources.ApplyResources(Me.TotalItemsBox, "TotalItemsBox")
    Me.TotalItemsBox.Name = "TotalItemsBox"
    Me.TotalItemsBox.StyleController = Me.InvoiceViewLC
    '
    'TotalWeightBox
    '
    resources.ApplyResources(Me.TotalWeightBox, "TotalWeightBox")
    Me.TotalWeightBox.Name = "TotalWeightBox"
    Me.TotalWeightBox.StyleController = Me.InvoiceViewLC
    '
    'LayoutControlGroup1
    '
    Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
    Me.LayoutControlGroup1.GroupBordersVisible = False
    Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.GoodsListGL, Me.OtherGL, Me.PriceGL, Me.LayoutControlGroup5, Me.SplitterItem1, Me.SplitterItem2})
    Me.LayoutControlGroup1.Name = "Root"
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
    Me.GoodsListGL.Size = New System.Drawing.Size(1369, 237)
    resources.ApplyResources(Me.GoodsListGL, "GoodsListGL")
    Me.GoodsListGL.TextLocation = DevExpress.Utils.Locations.Top
    '
    'MainGridLay
    '
    Me.MainGridLay.Control = Me.MainGrid
    Me.MainGridLay.Location = New System.Drawing.Point(0, 39)
    Me.MainGridLay.Name = "MainGridLay"
    Me.MainGridLay.Size = New System.Drawing.Size(1320, 175)
    Me.MainGridLay.TextSize = New System.Drawing.Size(0, 0)
    Me.MainGridLay.TextVisible = False
    '
    'MainGridLayoutManagerLay
    '
    Me.MainGridLayoutManagerLay.Control = Me.MainGridLayoutManagerCTRL
    Me.MainGridLayoutManagerLay.Location = New System.Drawing.Point(1216, 0)
    Me.MainGridLayoutManagerLay.Name = "MainGridLayoutManagerLay"
    Me.MainGridLayoutManagerLay.Size = New System.Drawing.Size(104, 39)
    Me.MainGridLayoutManagerLay.TextSize = New System.Drawing.Size(0, 0)
    Me.MainGridLayoutManagerLay.TextVisible = False
    '
    'PrintGridLayoutManagerLay
    '
    Me.PrintGridLayoutManagerLay.Control = Me.PrintGridLayoutManagerCTRL
    Me.PrintGridLayoutManagerLay.Location = New System.Drawing.Point(1112, 0)
    Me.PrintGridLayoutManagerLay.Name = "PrintGridLayoutManagerLay"
    Me.PrintGridLayoutManagerLay.Size = New System.Drawing.Size(104, 39)
    Me.PrintGridLayoutManagerLay.TextSize = New System.Drawing.Size(0, 0)
    Me.PrintGridLayoutManagerLay.TextVisible = False
    '
    'EmptySpaceItem1
    '
    Me.EmptySpaceItem1.AllowHotTrack = False
    Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 0)
    Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
    Me.EmptySpaceItem1.Size = New System.Drawing.Size(1112, 39)
    Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
    '
    'OtherGL
    '
    Me.OtherGL.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.OtherGridLay, Me.OtherGridLayoutManagerLay, Me.EmptySpaceItem2})
    Me.OtherGL.Location = New System.Drawing.Point(0, 420)
    Me.OtherGL.Name = "OtherGL"
    Me.OtherGL.Size = New System.Drawing.Size(1369, 91)
    resources.ApplyResources(Me.OtherGL, "OtherGL")
    Me.OtherGL.TextLocation = DevExpress.Utils.Locations.Top
    '
    'OtherGridLay
    '
    Me.OtherGridLay.Control = Me.OtherGrid
    Me.OtherGridLay.Location = New System.Drawing.Point(0, 37)
    Me.OtherGridLay.Name = "OtherGridLay"
    Me.OtherGridLay.Size = New System.Drawing.Size(1320, 31)
    Me.OtherGridLay.TextSize = New System.Drawing.Size(0, 0)
    Me.OtherGridLay.TextVisible = False
    '
    'OtherGridLayoutManagerLay
    '
    Me.OtherGridLayoutManagerLay.Control = Me.OtherGridLayoutManagerCTRL
    Me.OtherGridLayoutManagerLay.Location = New System.Drawing.Point(1216, 0)
    Me.OtherGridLayoutManagerLay.MaxSize = New System.Drawing.Size(104, 37)
    Me.OtherGridLayoutManagerLay.MinSize = New System.Drawing.Size(104, 37)
    Me.OtherGridLayoutManagerLay.Name = "OtherGridLayoutManagerLay"
    Me.OtherGridLayoutManagerLay.Size = New System.Drawing.Size(104, 37)
    Me.OtherGridLayoutManagerLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
    Me.OtherGridLayoutManagerLay.TextSize = New System.Drawing.Size(0, 0)
    Me.OtherGridLayoutManagerLay.TextVisible = False
    '
    'EmptySpaceItem2
    '
    Me.EmptySpaceItem2.AllowHotTrack = False
    Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 0)
    Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
    Me.EmptySpaceItem2.Size = New System.Drawing.Size(1216, 37)
    Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
    '
    'PriceGL
    '
    Me.PriceGL.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.FactorTotalLay, Me.MaliatAmountLay, Me.OtherTotalLay, Me.KalaTotalLay, Me.EmptySpaceItem3, Me.TotalItemsLay, Me.TotalWeightLay})
    Me.PriceGL.Location = New System.Drawing.Point(0, 511)
    Me.PriceGL.Name = "PriceGL"
    Me.PriceGL.Size = New System.Drawing.Size(1369, 83)
    resources.ApplyResources(Me.PriceGL, "PriceGL")
    Me.PriceGL.TextLocation = DevExpress.Utils.Locations.Top
    '
    'FactorTotalLay
    '
    Me.FactorTotalLay.Control = Me.FactorTotalBox
    Me.FactorTotalLay.Location = New System.Drawing.Point(0, 32)
    Me.FactorTotalLay.Name = "FactorTotalLay"
    Me.FactorTotalLay.Size = New System.Drawing.Size(283, 28)
    resources.ApplyResources(Me.FactorTotalLay, "FactorTotalLay")
    Me.FactorTotalLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'MaliatAmountLay
    '
    Me.MaliatAmountLay.Control = Me.MaliatAmountBox
    Me.MaliatAmountLay.Location = New System.Drawing.Point(0, 0)
    Me.MaliatAmountLay.Name = "MaliatAmountLay"
    Me.MaliatAmountLay.Size = New System.Drawing.Size(283, 32)
    resources.ApplyResources(Me.MaliatAmountLay, "MaliatAmountLay")
    Me.MaliatAmountLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'OtherTotalLay
    '
    Me.OtherTotalLay.Control = Me.OtherTotalBox
    Me.OtherTotalLay.Location = New System.Drawing.Point(754, 0)
    Me.OtherTotalLay.MaxSize = New System.Drawing.Size(280, 26)
    Me.OtherTotalLay.MinSize = New System.Drawing.Size(280, 26)
    Me.OtherTotalLay.Name = "OtherTotalLay"
    Me.OtherTotalLay.Size = New System.Drawing.Size(280, 26)
    Me.OtherTotalLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
    resources.ApplyResources(Me.OtherTotalLay, "OtherTotalLay")
    Me.OtherTotalLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'KalaTotalLay
    '
    Me.KalaTotalLay.Control = Me.KalaTotalBox
    Me.KalaTotalLay.Location = New System.Drawing.Point(1034, 0)
    Me.KalaTotalLay.MaxSize = New System.Drawing.Size(286, 26)
    Me.KalaTotalLay.MinSize = New System.Drawing.Size(286, 26)
    Me.KalaTotalLay.Name = "KalaTotalLay"
    Me.KalaTotalLay.Size = New System.Drawing.Size(286, 26)
    Me.KalaTotalLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
    resources.ApplyResources(Me.KalaTotalLay, "KalaTotalLay")
    Me.KalaTotalLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'EmptySpaceItem3
    '
    Me.EmptySpaceItem3.AllowHotTrack = False
    Me.EmptySpaceItem3.Location = New System.Drawing.Point(283, 0)
    Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
    Me.EmptySpaceItem3.Size = New System.Drawing.Size(471, 60)
    Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
    '
    'TotalItemsLay
    '
    Me.TotalItemsLay.Control = Me.TotalItemsBox
    Me.TotalItemsLay.Location = New System.Drawing.Point(1034, 26)
    Me.TotalItemsLay.Name = "TotalItemsLay"
    Me.TotalItemsLay.Size = New System.Drawing.Size(286, 34)
    resources.ApplyResources(Me.TotalItemsLay, "TotalItemsLay")
    Me.TotalItemsLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'TotalWeightLay
    '
    Me.TotalWeightLay.Control = Me.TotalWeightBox
    Me.TotalWeightLay.Location = New System.Drawing.Point(754, 26)
    Me.TotalWeightLay.Name = "TotalWeightLay"
    Me.TotalWeightLay.Size = New System.Drawing.Size(280, 34)
    resources.ApplyResources(Me.TotalWeightLay, "TotalWeightLay")
    Me.TotalWeightLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'LayoutControlGroup5
    '
    Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.NameBoxLay, Me.SerialLay, Me.InvoiceNoLay, Me.UserLay, Me.DateLay, Me.SystemDateLay, Me.TimeLay, Me.SettlementTypeLay, Me.VisitorLay, Me.VisitorPerLay, Me.DriverLay, Me.Visitor2Lay, Me.VisitorPer2Lay, Me.DistributorLay, Me.CommentLay, Me.ProjectLay})
    Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
    Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
    Me.LayoutControlGroup5.Size = New System.Drawing.Size(1369, 153)
    resources.ApplyResources(Me.LayoutControlGroup5, "LayoutControlGroup5")
    Me.LayoutControlGroup5.TextLocation = DevExpress.Utils.Locations.Top
    '
    'NameBoxLay
    '
    Me.NameBoxLay.Control = Me.NameBox
    Me.NameBoxLay.Location = New System.Drawing.Point(1025, 0)
    Me.NameBoxLay.Name = "NameBoxLay"
    Me.NameBoxLay.Size = New System.Drawing.Size(295, 26)
    resources.ApplyResources(Me.NameBoxLay, "NameBoxLay")
    Me.NameBoxLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'SerialLay
    '
    Me.SerialLay.Control = Me.SerialBox
    Me.SerialLay.Location = New System.Drawing.Point(689, 0)
    Me.SerialLay.Name = "SerialLay"
    Me.SerialLay.Size = New System.Drawing.Size(336, 26)
    resources.ApplyResources(Me.SerialLay, "SerialLay")
    Me.SerialLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'InvoiceNoLay
    '
    Me.InvoiceNoLay.Control = Me.InvoiceNoBox
    Me.InvoiceNoLay.Location = New System.Drawing.Point(409, 0)
    Me.InvoiceNoLay.Name = "InvoiceNoLay"
    Me.InvoiceNoLay.Size = New System.Drawing.Size(280, 26)
    resources.ApplyResources(Me.InvoiceNoLay, "InvoiceNoLay")
    Me.InvoiceNoLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'UserLay
    '
    Me.UserLay.Control = Me.UserBox
    Me.UserLay.Location = New System.Drawing.Point(0, 0)
    Me.UserLay.Name = "UserLay"
    Me.UserLay.Size = New System.Drawing.Size(409, 26)
    resources.ApplyResources(Me.UserLay, "UserLay")
    Me.UserLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'DateLay
    '
    Me.DateLay.Control = Me.DateBox
    Me.DateLay.Location = New System.Drawing.Point(1025, 26)
    Me.DateLay.Name = "DateLay"
    Me.DateLay.Size = New System.Drawing.Size(295, 26)
    resources.ApplyResources(Me.DateLay, "DateLay")
    Me.DateLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'SystemDateLay
    '
    Me.SystemDateLay.Control = Me.SystemDateBox
    Me.SystemDateLay.Location = New System.Drawing.Point(689, 26)
    Me.SystemDateLay.Name = "SystemDateLay"
    Me.SystemDateLay.Size = New System.Drawing.Size(336, 26)
    resources.ApplyResources(Me.SystemDateLay, "SystemDateLay")
    Me.SystemDateLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'TimeLay
    '
    Me.TimeLay.Control = Me.TimeBox
    Me.TimeLay.Location = New System.Drawing.Point(409, 26)
    Me.TimeLay.Name = "TimeLay"
    Me.TimeLay.Size = New System.Drawing.Size(280, 26)
    resources.ApplyResources(Me.TimeLay, "TimeLay")
    Me.TimeLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'SettlementTypeLay
    '
    Me.SettlementTypeLay.Control = Me.SettlementTypeBox
    Me.SettlementTypeLay.Location = New System.Drawing.Point(0, 26)
    Me.SettlementTypeLay.Name = "SettlementTypeLay"
    Me.SettlementTypeLay.Size = New System.Drawing.Size(409, 26)
    resources.ApplyResources(Me.SettlementTypeLay, "SettlementTypeLay")
    Me.SettlementTypeLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'VisitorLay
    '
    Me.VisitorLay.Control = Me.VisitorBox
    Me.VisitorLay.Location = New System.Drawing.Point(689, 52)
    Me.VisitorLay.Name = "VisitorLay"
    Me.VisitorLay.Size = New System.Drawing.Size(631, 26)
    resources.ApplyResources(Me.VisitorLay, "VisitorLay")
    Me.VisitorLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'VisitorPerLay
    '
    Me.VisitorPerLay.Control = Me.VisitorPerBox
    Me.VisitorPerLay.Location = New System.Drawing.Point(409, 52)
    Me.VisitorPerLay.Name = "VisitorPerLay"
    Me.VisitorPerLay.Size = New System.Drawing.Size(280, 26)
    resources.ApplyResources(Me.VisitorPerLay, "VisitorPerLay")
    Me.VisitorPerLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'DriverLay
    '
    Me.DriverLay.Control = Me.DriverBox
    Me.DriverLay.Location = New System.Drawing.Point(0, 52)
    Me.DriverLay.Name = "DriverLay"
    Me.DriverLay.Size = New System.Drawing.Size(409, 26)
    resources.ApplyResources(Me.DriverLay, "DriverLay")
    Me.DriverLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'Visitor2Lay
    '
    Me.Visitor2Lay.Control = Me.VisitorBox2
    Me.Visitor2Lay.Location = New System.Drawing.Point(689, 78)
    Me.Visitor2Lay.Name = "Visitor2Lay"
    Me.Visitor2Lay.Size = New System.Drawing.Size(631, 26)
    resources.ApplyResources(Me.Visitor2Lay, "Visitor2Lay")
    Me.Visitor2Lay.TextSize = New System.Drawing.Size(101, 17)
    '
    'VisitorPer2Lay
    '
    Me.VisitorPer2Lay.Control = Me.VisitorPerBox2
    Me.VisitorPer2Lay.Location = New System.Drawing.Point(409, 78)
    Me.VisitorPer2Lay.Name = "VisitorPer2Lay"
    Me.VisitorPer2Lay.Size = New System.Drawing.Size(280, 26)
    resources.ApplyResources(Me.VisitorPer2Lay, "VisitorPer2Lay")
    Me.VisitorPer2Lay.TextSize = New System.Drawing.Size(101, 17)
    '
    'DistributorLay
    '
    Me.DistributorLay.Control = Me.DistributorBox
    Me.DistributorLay.Location = New System.Drawing.Point(0, 78)
    Me.DistributorLay.Name = "DistributorLay"
    Me.DistributorLay.Size = New System.Drawing.Size(409, 26)
    resources.ApplyResources(Me.DistributorLay, "DistributorLay")
    Me.DistributorLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'CommentLay
    '
    Me.CommentLay.Control = Me.CommentBox
    Me.CommentLay.Location = New System.Drawing.Point(409, 104)
    Me.CommentLay.Name = "CommentLay"
    Me.CommentLay.Size = New System.Drawing.Size(911, 26)
    resources.ApplyResources(Me.CommentLay, "CommentLay")
    Me.CommentLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'ProjectLay
    '
    Me.ProjectLay.Control = Me.ProjectBox
    Me.ProjectLay.Location = New System.Drawing.Point(0, 104)
    Me.ProjectLay.Name = "ProjectLay"
    Me.ProjectLay.Size = New System.Drawing.Size(409, 26)
    resources.ApplyResources(Me.ProjectLay, "ProjectLay")
    Me.ProjectLay.TextSize = New System.Drawing.Size(101, 17)
    '
    'SplitterItem1
    '
    Me.SplitterItem1.AllowHotTrack = True
    Me.SplitterItem1.Location = New System.Drawing.Point(0, 153)
    Me.SplitterItem1.Name = "SplitterItem1"
    Me.SplitterItem1.Size = New System.Drawing.Size(1369, 15)
    '
    'SplitterItem2
    '
    Me.SplitterItem2.AllowHotTrack = True
    Me.SplitterItem2.Location = New System.Drawing.Point(0, 405)
    Me.SplitterItem2.Name = "SplitterItem2"
    Me.SplitterItem2.Size = New System.Drawing.Size(1369, 15)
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
    'ViewFactorForm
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
    Me.Name = "ViewFactorForm"
    CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.OtherGrid, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Menu1.ResumeLayout(False)
    Me.Menu1.PerformLayout()
    CType(Me.FactorTotalBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.InvoiceViewLC, System.ComponentModel.ISupportInitialize).EndInit()
    Me.InvoiceViewLC.ResumeLayout(False)
    CType(Me.ProjectBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.MaliatAmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.OtherTotalBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.KalaTotalBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SerialBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.InvoiceNoBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UserBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SystemDateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TimeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SettlementTypeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.VisitorBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.VisitorPerBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DriverBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.VisitorBox2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.VisitorPerBox2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DistributorBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TotalItemsBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TotalWeightBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.GoodsListGL, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.MainGridLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.MainGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PrintGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.OtherGL, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.OtherGridLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.OtherGridLayoutManagerLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.PriceGL, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.FactorTotalLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.MaliatAmountLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.OtherTotalLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.KalaTotalLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TotalItemsLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TotalWeightLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.NameBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SerialLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.InvoiceNoLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UserLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SystemDateLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TimeLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SettlementTypeLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.VisitorLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.VisitorPerLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DriverLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Visitor2Lay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.VisitorPer2Lay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.DistributorLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.SplitterItem2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

  Friend WithEvents Menu1 As CustomMenuStrip
  Friend WithEvents عملیاتToolStripMenuItem As ToolStripMenuItem
  Friend WithEvents چاپToolStripMenuItem As ToolStripMenuItem
  Friend WithEvents FactorTotalBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents OtherTotalBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents KalaTotalBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents OtherGrid As DevExpress.XtraGrid.GridControl
  Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
  Friend WithEvents MainGridLayoutManagerCTRL As GridLayoutManagerCTRL
  Friend WithEvents OtherGridLayoutManagerCTRL As GridLayoutManagerCTRL
  Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
  Friend WithEvents SelectPrintLayoutM As ToolStripMenuItem
  Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
  Friend WithEvents PrintLayoutsManagerM As ToolStripMenuItem
  Friend WithEvents تغییرToolStripMenuItem1 As ToolStripMenuItem
  Friend WithEvents TempIndicator As Label
  Friend WithEvents AmaniIndicator As Label
  Friend WithEvents مشاهدهسندToolStripMenuItem As ToolStripMenuItem
  Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
  Friend WithEvents PrintGridLayoutManagerCTRL As GridLayoutManagerCTRL
  Friend WithEvents MaliatAmountBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents InvoiceViewLC As DevExpress.XtraLayout.LayoutControl
  Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents GoodsListGL As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents MainGridLayoutManagerLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents PrintGridLayoutManagerLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents OtherGL As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents OtherGridLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents OtherGridLayoutManagerLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents PriceGL As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents FactorTotalLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents MaliatAmountLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents OtherTotalLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents KalaTotalLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
  Friend WithEvents SplitterItem2 As DevExpress.XtraLayout.SplitterItem
  Friend WithEvents NameBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents SerialBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents InvoiceNoBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents UserBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents DateBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents SystemDateBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents TimeBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents SettlementTypeBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents VisitorBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents VisitorPerBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents DriverBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents VisitorBox2 As DevExpress.XtraEditors.TextEdit
  Friend WithEvents VisitorPerBox2 As DevExpress.XtraEditors.TextEdit
  Friend WithEvents DistributorBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents NameBoxLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents SerialLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents InvoiceNoLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents UserLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
  Private WithEvents SystemDateLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents TimeLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents SettlementTypeLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents VisitorLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents VisitorPerLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents DriverLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents Visitor2Lay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents VisitorPer2Lay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents DistributorLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents TotalItemsBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents TotalWeightBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents TotalItemsLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents TotalWeightLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents ProjectBox As DevExpress.XtraEditors.TextEdit
  Friend WithEvents ProjectLay As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
  Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
  Friend WithEvents MainGridLay As DevExpress.XtraLayout.LayoutControlItem
End Class
