<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScaduleDetailForm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScaduleDetailForm))
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddM = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditM = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.DateGridCustomiser1 = New DateGridCustomiser(Me.components)
        Me.navBarControl1 = New DevExpress.XtraNavBar.NavBarControl()
        Me.nvgReceive = New DevExpress.XtraNavBar.NavBarGroup()
        Me.ReceiveNotFinishBtn = New DevExpress.XtraNavBar.NavBarItem()
        Me.ReceiveFinishedBTN = New DevExpress.XtraNavBar.NavBarItem()
        Me.TodayReceiveBTN = New DevExpress.XtraNavBar.NavBarItem()
        Me.nvgSend = New DevExpress.XtraNavBar.NavBarGroup()
        Me.SendNotFinishBTN = New DevExpress.XtraNavBar.NavBarItem()
        Me.SendFinishBTN = New DevExpress.XtraNavBar.NavBarItem()
        Me.nvgAllMessage = New DevExpress.XtraNavBar.NavBarGroup()
        Me.AllNotFinishScd = New DevExpress.XtraNavBar.NavBarItem()
        Me.AllFinishScd = New DevExpress.XtraNavBar.NavBarItem()
        Me.AllScd = New DevExpress.XtraNavBar.NavBarItem()
        Me.ribbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.NewBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.EditBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.DeleteBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ViewBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.ReverseRowsBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.DeleteRowsBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.CopyOnClipBoardBTN = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem4 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.ScaduleRG = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.ribbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup3 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.GridLayoutManagerCTRL1 = New GridLayoutManagerCTRL()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.navBarControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ribbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainGrid
        '
        Me.MainGrid.ContextMenuStrip = Me.ContextMenuStrip1
        Me.MainGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        resources.ApplyResources(Me.MainGrid, "MainGrid")
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddM, Me.EditM, Me.DeleteM, Me.ViewM})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'AddM
        '
        Me.AddM.Name = "AddM"
        resources.ApplyResources(Me.AddM, "AddM")
        '
        'EditM
        '
        Me.EditM.Name = "EditM"
        resources.ApplyResources(Me.EditM, "EditM")
        '
        'DeleteM
        '
        Me.DeleteM.Name = "DeleteM"
        resources.ApplyResources(Me.DeleteM, "DeleteM")
        '
        'ViewM
        '
        Me.ViewM.Name = "ViewM"
        resources.ApplyResources(Me.ViewM, "ViewM")
        '
        'MainGridView
        '
        Me.MainGridView.DetailHeight = 458
        Me.MainGridView.FixedLineWidth = 3
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsFilter.UseNewCustomFilterDialog = True
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'DateGridCustomiser1
        '
        Me.DateGridCustomiser1.Grid = Me.MainGridView
        '
        'navBarControl1
        '
        Me.navBarControl1.ActiveGroup = Me.nvgReceive
        resources.ApplyResources(Me.navBarControl1, "navBarControl1")
        Me.navBarControl1.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.nvgReceive, Me.nvgSend, Me.nvgAllMessage})
        Me.navBarControl1.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.ReceiveNotFinishBtn, Me.ReceiveFinishedBTN, Me.SendNotFinishBTN, Me.SendFinishBTN, Me.TodayReceiveBTN, Me.AllNotFinishScd, Me.AllFinishScd, Me.AllScd})
        Me.navBarControl1.Name = "navBarControl1"
        Me.navBarControl1.OptionsNavPane.ExpandedWidth = CType(resources.GetObject("resource.ExpandedWidth"), Integer)
        Me.navBarControl1.PaintStyleKind = DevExpress.XtraNavBar.NavBarViewKind.NavigationPane
        '
        'nvgReceive
        '
        resources.ApplyResources(Me.nvgReceive, "nvgReceive")
        Me.nvgReceive.Expanded = True
        Me.nvgReceive.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsList
        Me.nvgReceive.ImageOptions.LargeImage = CType(resources.GetObject("nvgReceive.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.nvgReceive.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.ReceiveNotFinishBtn), New DevExpress.XtraNavBar.NavBarItemLink(Me.ReceiveFinishedBTN), New DevExpress.XtraNavBar.NavBarItemLink(Me.TodayReceiveBTN)})
        Me.nvgReceive.Name = "nvgReceive"
        '
        'ReceiveNotFinishBtn
        '
        resources.ApplyResources(Me.ReceiveNotFinishBtn, "ReceiveNotFinishBtn")
        Me.ReceiveNotFinishBtn.ImageOptions.LargeImage = CType(resources.GetObject("ReceiveNotFinishBtn.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ReceiveNotFinishBtn.Name = "ReceiveNotFinishBtn"
        '
        'ReceiveFinishedBTN
        '
        resources.ApplyResources(Me.ReceiveFinishedBTN, "ReceiveFinishedBTN")
        Me.ReceiveFinishedBTN.ImageOptions.LargeImage = CType(resources.GetObject("ReceiveFinishedBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ReceiveFinishedBTN.Name = "ReceiveFinishedBTN"
        '
        'TodayReceiveBTN
        '
        resources.ApplyResources(Me.TodayReceiveBTN, "TodayReceiveBTN")
        Me.TodayReceiveBTN.ImageOptions.LargeImage = CType(resources.GetObject("TodayReceiveBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.TodayReceiveBTN.Name = "TodayReceiveBTN"
        '
        'nvgSend
        '
        resources.ApplyResources(Me.nvgSend, "nvgSend")
        Me.nvgSend.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsList
        Me.nvgSend.ImageOptions.LargeImage = CType(resources.GetObject("nvgSend.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.nvgSend.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.SendNotFinishBTN), New DevExpress.XtraNavBar.NavBarItemLink(Me.SendFinishBTN)})
        Me.nvgSend.Name = "nvgSend"
        '
        'SendNotFinishBTN
        '
        resources.ApplyResources(Me.SendNotFinishBTN, "SendNotFinishBTN")
        Me.SendNotFinishBTN.ImageOptions.LargeImage = CType(resources.GetObject("SendNotFinishBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.SendNotFinishBTN.Name = "SendNotFinishBTN"
        '
        'SendFinishBTN
        '
        resources.ApplyResources(Me.SendFinishBTN, "SendFinishBTN")
        Me.SendFinishBTN.ImageOptions.LargeImage = CType(resources.GetObject("SendFinishBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.SendFinishBTN.Name = "SendFinishBTN"
        '
        'nvgAllMessage
        '
        resources.ApplyResources(Me.nvgAllMessage, "nvgAllMessage")
        Me.nvgAllMessage.GroupStyle = DevExpress.XtraNavBar.NavBarGroupStyle.SmallIconsText
        Me.nvgAllMessage.ImageOptions.LargeImage = CType(resources.GetObject("nvgAllMessage.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.nvgAllMessage.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.AllNotFinishScd), New DevExpress.XtraNavBar.NavBarItemLink(Me.AllFinishScd), New DevExpress.XtraNavBar.NavBarItemLink(Me.AllScd)})
        Me.nvgAllMessage.Name = "nvgAllMessage"
        '
        'AllNotFinishScd
        '
        resources.ApplyResources(Me.AllNotFinishScd, "AllNotFinishScd")
        Me.AllNotFinishScd.ImageOptions.LargeImage = CType(resources.GetObject("AllNotFinishScd.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.AllNotFinishScd.Name = "AllNotFinishScd"
        '
        'AllFinishScd
        '
        resources.ApplyResources(Me.AllFinishScd, "AllFinishScd")
        Me.AllFinishScd.ImageOptions.LargeImage = CType(resources.GetObject("AllFinishScd.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.AllFinishScd.Name = "AllFinishScd"
        '
        'AllScd
        '
        resources.ApplyResources(Me.AllScd, "AllScd")
        Me.AllScd.ImageOptions.LargeImage = CType(resources.GetObject("AllScd.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.AllScd.Name = "AllScd"
        '
        'ribbonControl1
        '
        Me.ribbonControl1.ExpandCollapseItem.Id = 0
        Me.ribbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.ribbonControl1.ExpandCollapseItem, Me.NewBTN, Me.EditBTN, Me.DeleteBTN, Me.ViewBTN, Me.ReverseRowsBTN, Me.DeleteRowsBTN, Me.CopyOnClipBoardBTN, Me.BarButtonItem4, Me.BarSubItem1})
        resources.ApplyResources(Me.ribbonControl1, "ribbonControl1")
        Me.ribbonControl1.MaxItemId = 10
        Me.ribbonControl1.Name = "ribbonControl1"
        Me.ribbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.ScaduleRG})
        '
        'NewBTN
        '
        resources.ApplyResources(Me.NewBTN, "NewBTN")
        Me.NewBTN.Id = 1
        Me.NewBTN.ImageOptions.Image = CType(resources.GetObject("NewBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.NewBTN.ImageOptions.LargeImage = CType(resources.GetObject("NewBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.NewBTN.Name = "NewBTN"
        '
        'EditBTN
        '
        resources.ApplyResources(Me.EditBTN, "EditBTN")
        Me.EditBTN.Id = 2
        Me.EditBTN.ImageOptions.Image = CType(resources.GetObject("EditBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.EditBTN.ImageOptions.LargeImage = CType(resources.GetObject("EditBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.EditBTN.Name = "EditBTN"
        '
        'DeleteBTN
        '
        resources.ApplyResources(Me.DeleteBTN, "DeleteBTN")
        Me.DeleteBTN.Id = 3
        Me.DeleteBTN.ImageOptions.Image = CType(resources.GetObject("DeleteBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteBTN.ImageOptions.LargeImage = CType(resources.GetObject("DeleteBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.DeleteBTN.Name = "DeleteBTN"
        '
        'ViewBTN
        '
        resources.ApplyResources(Me.ViewBTN, "ViewBTN")
        Me.ViewBTN.Id = 4
        Me.ViewBTN.ImageOptions.Image = CType(resources.GetObject("ViewBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.ViewBTN.ImageOptions.LargeImage = CType(resources.GetObject("ViewBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ViewBTN.Name = "ViewBTN"
        '
        'ReverseRowsBTN
        '
        resources.ApplyResources(Me.ReverseRowsBTN, "ReverseRowsBTN")
        Me.ReverseRowsBTN.Id = 5
        Me.ReverseRowsBTN.ImageOptions.Image = CType(resources.GetObject("ReverseRowsBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.ReverseRowsBTN.ImageOptions.LargeImage = CType(resources.GetObject("ReverseRowsBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.ReverseRowsBTN.Name = "ReverseRowsBTN"
        '
        'DeleteRowsBTN
        '
        resources.ApplyResources(Me.DeleteRowsBTN, "DeleteRowsBTN")
        Me.DeleteRowsBTN.Id = 6
        Me.DeleteRowsBTN.ImageOptions.Image = CType(resources.GetObject("DeleteRowsBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteRowsBTN.ImageOptions.LargeImage = CType(resources.GetObject("DeleteRowsBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.DeleteRowsBTN.Name = "DeleteRowsBTN"
        '
        'CopyOnClipBoardBTN
        '
        resources.ApplyResources(Me.CopyOnClipBoardBTN, "CopyOnClipBoardBTN")
        Me.CopyOnClipBoardBTN.Id = 7
        Me.CopyOnClipBoardBTN.ImageOptions.Image = CType(resources.GetObject("CopyOnClipBoardBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.CopyOnClipBoardBTN.ImageOptions.LargeImage = CType(resources.GetObject("CopyOnClipBoardBTN.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.CopyOnClipBoardBTN.Name = "CopyOnClipBoardBTN"
        '
        'BarButtonItem4
        '
        resources.ApplyResources(Me.BarButtonItem4, "BarButtonItem4")
        Me.BarButtonItem4.Id = 8
        Me.BarButtonItem4.Name = "BarButtonItem4"
        '
        'BarSubItem1
        '
        resources.ApplyResources(Me.BarSubItem1, "BarSubItem1")
        Me.BarSubItem1.Id = 9
        Me.BarSubItem1.ImageOptions.Image = CType(resources.GetObject("BarSubItem1.ImageOptions.Image"), System.Drawing.Image)
        Me.BarSubItem1.ImageOptions.LargeImage = CType(resources.GetObject("BarSubItem1.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'ScaduleRG
        '
        Me.ScaduleRG.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.ribbonPageGroup1, Me.RibbonPageGroup2, Me.RibbonPageGroup3})
        Me.ScaduleRG.MergeOrder = 100
        Me.ScaduleRG.Name = "ScaduleRG"
        '
        'ribbonPageGroup1
        '
        Me.ribbonPageGroup1.ItemLinks.Add(Me.NewBTN)
        Me.ribbonPageGroup1.ItemLinks.Add(Me.EditBTN)
        Me.ribbonPageGroup1.ItemLinks.Add(Me.DeleteBTN)
        Me.ribbonPageGroup1.ItemLinks.Add(Me.ViewBTN)
        Me.ribbonPageGroup1.Name = "ribbonPageGroup1"
        resources.ApplyResources(Me.ribbonPageGroup1, "ribbonPageGroup1")
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ItemLinks.Add(Me.ReverseRowsBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.DeleteRowsBTN)
        Me.RibbonPageGroup2.ItemLinks.Add(Me.CopyOnClipBoardBTN)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        resources.ApplyResources(Me.RibbonPageGroup2, "RibbonPageGroup2")
        '
        'RibbonPageGroup3
        '
        Me.RibbonPageGroup3.ItemLinks.Add(Me.BarSubItem1)
        Me.RibbonPageGroup3.Name = "RibbonPageGroup3"
        resources.ApplyResources(Me.RibbonPageGroup3, "RibbonPageGroup3")
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.GridLayoutManagerCTRL1)
        Me.LayoutControl1.Controls.Add(Me.MainGrid)
        resources.ApplyResources(Me.LayoutControl1, "LayoutControl1")
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(812, 548, 812, 500))
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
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
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.EmptySpaceItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(822, 491)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.MainGrid
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 33)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(802, 438)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 0)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(641, 33)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.GridLayoutManagerCTRL1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(641, 0)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(0, 33)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(104, 33)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(161, 33)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'ScaduleDetailForm
        '
        Me.Appearance.Options.UseFont = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.navBarControl1)
        Me.Controls.Add(Me.ribbonControl1)
        Me.MaximizeBox = False
        Me.Name = "ScaduleDetailForm"
        Me.Ribbon = Me.ribbonControl1
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.navBarControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ribbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents AddM As ToolStripMenuItem
    Friend WithEvents EditM As ToolStripMenuItem
    Friend WithEvents DeleteM As ToolStripMenuItem
    Friend WithEvents DateGridCustomiser1 As DateGridCustomiser
    Friend WithEvents ViewM As ToolStripMenuItem
    Private WithEvents navBarControl1 As DevExpress.XtraNavBar.NavBarControl
    Private WithEvents nvgReceive As DevExpress.XtraNavBar.NavBarGroup
    Private WithEvents ribbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents NewBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents EditBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DeleteBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ViewBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ReverseRowsBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DeleteRowsBTN As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents CopyOnClipBoardBTN As DevExpress.XtraBars.BarButtonItem
    Private WithEvents ScaduleRG As DevExpress.XtraBars.Ribbon.RibbonPage
    Private WithEvents ribbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup3 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents ReceiveNotFinishBtn As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents nvgSend As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents nvgAllMessage As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents ReceiveFinishedBTN As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents SendNotFinishBTN As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents SendFinishBTN As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents TodayReceiveBTN As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents AllNotFinishScd As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents AllFinishScd As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents AllScd As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents GridLayoutManagerCTRL1 As GridLayoutManagerCTRL
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
End Class
