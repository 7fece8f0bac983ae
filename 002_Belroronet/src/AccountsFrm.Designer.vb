<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccountsFrm
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AccountsFrm))
        Me.Grid = New DevExpress.XtraGrid.GridControl()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccountListMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColKind = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.KindCmb = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.OkBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.LedgerAccoutnLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.RibbonStatusBar1 = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.RibbonControl1 = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPage2 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KindCmb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LedgerAccoutnLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LedgerAccoutnLayout.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid
        '
        resources.ApplyResources(Me.Grid, "Grid")
        Me.Grid.ContextMenuStrip = Me.ContextMenuStrip1
        '
        '
        '
        Me.Grid.EmbeddedNavigator.AccessibleDescription = resources.GetString("Grid.EmbeddedNavigator.AccessibleDescription")
        Me.Grid.EmbeddedNavigator.AccessibleName = resources.GetString("Grid.EmbeddedNavigator.AccessibleName")
        Me.Grid.EmbeddedNavigator.AllowHtmlTextInToolTip = CType(resources.GetObject("Grid.EmbeddedNavigator.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.Grid.EmbeddedNavigator.Anchor = CType(resources.GetObject("Grid.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.Grid.EmbeddedNavigator.BackgroundImage = CType(resources.GetObject("Grid.EmbeddedNavigator.BackgroundImage"), System.Drawing.Image)
        Me.Grid.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("Grid.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.Grid.EmbeddedNavigator.ImeMode = CType(resources.GetObject("Grid.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.Grid.EmbeddedNavigator.Margin = CType(resources.GetObject("Grid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.Grid.EmbeddedNavigator.MaximumSize = CType(resources.GetObject("Grid.EmbeddedNavigator.MaximumSize"), System.Drawing.Size)
        Me.Grid.EmbeddedNavigator.TextLocation = CType(resources.GetObject("Grid.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.Grid.EmbeddedNavigator.ToolTip = resources.GetString("Grid.EmbeddedNavigator.ToolTip")
        Me.Grid.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("Grid.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.Grid.EmbeddedNavigator.ToolTipTitle = resources.GetString("Grid.EmbeddedNavigator.ToolTipTitle")
        Me.Grid.MainView = Me.GridView
        Me.Grid.Name = "Grid"
        Me.Grid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.KindCmb})
        Me.Grid.TabStop = False
        Me.Grid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'ContextMenuStrip1
        '
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteMenu, Me.AccountListMenu})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        '
        'DeleteMenu
        '
        resources.ApplyResources(Me.DeleteMenu, "DeleteMenu")
        Me.DeleteMenu.Name = "DeleteMenu"
        '
        'AccountListMenu
        '
        resources.ApplyResources(Me.AccountListMenu, "AccountListMenu")
        Me.AccountListMenu.Name = "AccountListMenu"
        '
        'GridView
        '
        resources.ApplyResources(Me.GridView, "GridView")
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColCode, Me.ColTitle, Me.ColKind})
        Me.GridView.DetailHeight = 530
        Me.GridView.GridControl = Me.Grid
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsMenu.EnableColumnMenu = False
        Me.GridView.OptionsMenu.EnableFooterMenu = False
        Me.GridView.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView.OptionsNavigation.UseTabKey = False
        Me.GridView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView.OptionsView.ShowDetailButtons = False
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.PaintStyleName = "Skin"
        '
        'ColCode
        '
        Me.ColCode.AppearanceCell.FontSizeDelta = CType(resources.GetObject("ColCode.AppearanceCell.FontSizeDelta"), Integer)
        Me.ColCode.AppearanceCell.FontStyleDelta = CType(resources.GetObject("ColCode.AppearanceCell.FontStyleDelta"), System.Drawing.FontStyle)
        Me.ColCode.AppearanceCell.GradientMode = CType(resources.GetObject("ColCode.AppearanceCell.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ColCode.AppearanceCell.Image = CType(resources.GetObject("ColCode.AppearanceCell.Image"), System.Drawing.Image)
        Me.ColCode.AppearanceCell.Options.UseTextOptions = True
        Me.ColCode.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCode.AppearanceHeader.FontSizeDelta = CType(resources.GetObject("ColCode.AppearanceHeader.FontSizeDelta"), Integer)
        Me.ColCode.AppearanceHeader.FontStyleDelta = CType(resources.GetObject("ColCode.AppearanceHeader.FontStyleDelta"), System.Drawing.FontStyle)
        Me.ColCode.AppearanceHeader.GradientMode = CType(resources.GetObject("ColCode.AppearanceHeader.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ColCode.AppearanceHeader.Image = CType(resources.GetObject("ColCode.AppearanceHeader.Image"), System.Drawing.Image)
        Me.ColCode.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCode.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColCode, "ColCode")
        Me.ColCode.FieldName = "AccountSysCode0"
        Me.ColCode.ImageOptions.ImageIndex = CType(resources.GetObject("ColCode.ImageOptions.ImageIndex"), Integer)
        Me.ColCode.ImageOptions.SvgImage = CType(resources.GetObject("ColCode.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ColCode.MinWidth = 27
        Me.ColCode.Name = "ColCode"
        Me.ColCode.OptionsColumn.AllowEdit = False
        '
        'ColTitle
        '
        Me.ColTitle.AppearanceCell.FontSizeDelta = CType(resources.GetObject("ColTitle.AppearanceCell.FontSizeDelta"), Integer)
        Me.ColTitle.AppearanceCell.FontStyleDelta = CType(resources.GetObject("ColTitle.AppearanceCell.FontStyleDelta"), System.Drawing.FontStyle)
        Me.ColTitle.AppearanceCell.GradientMode = CType(resources.GetObject("ColTitle.AppearanceCell.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ColTitle.AppearanceCell.Image = CType(resources.GetObject("ColTitle.AppearanceCell.Image"), System.Drawing.Image)
        Me.ColTitle.AppearanceCell.Options.UseTextOptions = True
        Me.ColTitle.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColTitle.AppearanceHeader.FontSizeDelta = CType(resources.GetObject("ColTitle.AppearanceHeader.FontSizeDelta"), Integer)
        Me.ColTitle.AppearanceHeader.FontStyleDelta = CType(resources.GetObject("ColTitle.AppearanceHeader.FontStyleDelta"), System.Drawing.FontStyle)
        Me.ColTitle.AppearanceHeader.GradientMode = CType(resources.GetObject("ColTitle.AppearanceHeader.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ColTitle.AppearanceHeader.Image = CType(resources.GetObject("ColTitle.AppearanceHeader.Image"), System.Drawing.Image)
        Me.ColTitle.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTitle.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColTitle, "ColTitle")
        Me.ColTitle.FieldName = "Title"
        Me.ColTitle.ImageOptions.ImageIndex = CType(resources.GetObject("ColTitle.ImageOptions.ImageIndex"), Integer)
        Me.ColTitle.ImageOptions.SvgImage = CType(resources.GetObject("ColTitle.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ColTitle.MinWidth = 27
        Me.ColTitle.Name = "ColTitle"
        '
        'ColKind
        '
        Me.ColKind.AppearanceCell.FontSizeDelta = CType(resources.GetObject("ColKind.AppearanceCell.FontSizeDelta"), Integer)
        Me.ColKind.AppearanceCell.FontStyleDelta = CType(resources.GetObject("ColKind.AppearanceCell.FontStyleDelta"), System.Drawing.FontStyle)
        Me.ColKind.AppearanceCell.GradientMode = CType(resources.GetObject("ColKind.AppearanceCell.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ColKind.AppearanceCell.Image = CType(resources.GetObject("ColKind.AppearanceCell.Image"), System.Drawing.Image)
        Me.ColKind.AppearanceCell.Options.UseTextOptions = True
        Me.ColKind.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColKind.AppearanceHeader.FontSizeDelta = CType(resources.GetObject("ColKind.AppearanceHeader.FontSizeDelta"), Integer)
        Me.ColKind.AppearanceHeader.FontStyleDelta = CType(resources.GetObject("ColKind.AppearanceHeader.FontStyleDelta"), System.Drawing.FontStyle)
        Me.ColKind.AppearanceHeader.GradientMode = CType(resources.GetObject("ColKind.AppearanceHeader.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.ColKind.AppearanceHeader.Image = CType(resources.GetObject("ColKind.AppearanceHeader.Image"), System.Drawing.Image)
        Me.ColKind.AppearanceHeader.Options.UseTextOptions = True
        Me.ColKind.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColKind, "ColKind")
        Me.ColKind.ColumnEdit = Me.KindCmb
        Me.ColKind.FieldName = "Kind"
        Me.ColKind.ImageOptions.ImageIndex = CType(resources.GetObject("ColKind.ImageOptions.ImageIndex"), Integer)
        Me.ColKind.ImageOptions.SvgImage = CType(resources.GetObject("ColKind.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ColKind.MinWidth = 27
        Me.ColKind.Name = "ColKind"
        '
        'KindCmb
        '
        resources.ApplyResources(Me.KindCmb, "KindCmb")
        Me.KindCmb.Appearance.BackColor = CType(resources.GetObject("KindCmb.Appearance.BackColor"), System.Drawing.Color)
        Me.KindCmb.Appearance.FontSizeDelta = CType(resources.GetObject("KindCmb.Appearance.FontSizeDelta"), Integer)
        Me.KindCmb.Appearance.FontStyleDelta = CType(resources.GetObject("KindCmb.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.KindCmb.Appearance.GradientMode = CType(resources.GetObject("KindCmb.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.KindCmb.Appearance.Image = CType(resources.GetObject("KindCmb.Appearance.Image"), System.Drawing.Image)
        Me.KindCmb.Appearance.Options.UseBackColor = True
        Me.KindCmb.AppearanceDropDown.FontSizeDelta = CType(resources.GetObject("KindCmb.AppearanceDropDown.FontSizeDelta"), Integer)
        Me.KindCmb.AppearanceDropDown.FontStyleDelta = CType(resources.GetObject("KindCmb.AppearanceDropDown.FontStyleDelta"), System.Drawing.FontStyle)
        Me.KindCmb.AppearanceDropDown.GradientMode = CType(resources.GetObject("KindCmb.AppearanceDropDown.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.KindCmb.AppearanceDropDown.Image = CType(resources.GetObject("KindCmb.AppearanceDropDown.Image"), System.Drawing.Image)
        Me.KindCmb.AppearanceDropDown.Options.UseTextOptions = True
        Me.KindCmb.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.KindCmb.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("KindCmb.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.KindCmb.DisplayMember = "KindTxt"
        Me.KindCmb.Name = "KindCmb"
        Me.KindCmb.ShowFooter = False
        Me.KindCmb.ShowHeader = False
        Me.KindCmb.ValueMember = "KindCode"
        '
        'OkBtn
        '
        resources.ApplyResources(Me.OkBtn, "OkBtn")
        Me.OkBtn.AutoWidthInLayoutControl = True
        Me.OkBtn.ImageOptions.ImageIndex = CType(resources.GetObject("OkBtn.ImageOptions.ImageIndex"), Integer)
        Me.OkBtn.ImageOptions.SvgImage = CType(resources.GetObject("OkBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.OkBtn.Name = "OkBtn"
        Me.OkBtn.StyleController = Me.LedgerAccoutnLayout
        '
        'LedgerAccoutnLayout
        '
        resources.ApplyResources(Me.LedgerAccoutnLayout, "LedgerAccoutnLayout")
        Me.LedgerAccoutnLayout.Appearance.DisabledLayoutGroupCaption.FontSizeDelta = CType(resources.GetObject("LedgerAccoutnLayout.Appearance.DisabledLayoutGroupCaption.FontSizeDelta"), Integer)
        Me.LedgerAccoutnLayout.Appearance.DisabledLayoutGroupCaption.FontStyleDelta = CType(resources.GetObject("LedgerAccoutnLayout.Appearance.DisabledLayoutGroupCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LedgerAccoutnLayout.Appearance.DisabledLayoutGroupCaption.GradientMode = CType(resources.GetObject("LedgerAccoutnLayout.Appearance.DisabledLayoutGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LedgerAccoutnLayout.Appearance.DisabledLayoutGroupCaption.Image = CType(resources.GetObject("LedgerAccoutnLayout.Appearance.DisabledLayoutGroupCaption.Image"), System.Drawing.Image)
        Me.LedgerAccoutnLayout.Appearance.DisabledLayoutItem.FontSizeDelta = CType(resources.GetObject("LedgerAccoutnLayout.Appearance.DisabledLayoutItem.FontSizeDelta"), Integer)
        Me.LedgerAccoutnLayout.Appearance.DisabledLayoutItem.FontStyleDelta = CType(resources.GetObject("LedgerAccoutnLayout.Appearance.DisabledLayoutItem.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LedgerAccoutnLayout.Appearance.DisabledLayoutItem.GradientMode = CType(resources.GetObject("LedgerAccoutnLayout.Appearance.DisabledLayoutItem.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LedgerAccoutnLayout.Appearance.DisabledLayoutItem.Image = CType(resources.GetObject("LedgerAccoutnLayout.Appearance.DisabledLayoutItem.Image"), System.Drawing.Image)
        Me.LedgerAccoutnLayout.Controls.Add(Me.CancelBtn)
        Me.LedgerAccoutnLayout.Controls.Add(Me.SaveBtn)
        Me.LedgerAccoutnLayout.Controls.Add(Me.OkBtn)
        Me.LedgerAccoutnLayout.Controls.Add(Me.Grid)
        Me.LedgerAccoutnLayout.Name = "LedgerAccoutnLayout"
        Me.LedgerAccoutnLayout.OptionsPrint.AppearanceGroupCaption.FontSizeDelta = CType(resources.GetObject("LedgerAccoutnLayout.OptionsPrint.AppearanceGroupCaption.FontSizeDelta"), Integer)
        Me.LedgerAccoutnLayout.OptionsPrint.AppearanceGroupCaption.FontStyleDelta = CType(resources.GetObject("LedgerAccoutnLayout.OptionsPrint.AppearanceGroupCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LedgerAccoutnLayout.OptionsPrint.AppearanceGroupCaption.GradientMode = CType(resources.GetObject("LedgerAccoutnLayout.OptionsPrint.AppearanceGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LedgerAccoutnLayout.OptionsPrint.AppearanceGroupCaption.Image = CType(resources.GetObject("LedgerAccoutnLayout.OptionsPrint.AppearanceGroupCaption.Image"), System.Drawing.Image)
        Me.LedgerAccoutnLayout.OptionsPrint.AppearanceItemCaption.FontSizeDelta = CType(resources.GetObject("LedgerAccoutnLayout.OptionsPrint.AppearanceItemCaption.FontSizeDelta"), Integer)
        Me.LedgerAccoutnLayout.OptionsPrint.AppearanceItemCaption.FontStyleDelta = CType(resources.GetObject("LedgerAccoutnLayout.OptionsPrint.AppearanceItemCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LedgerAccoutnLayout.OptionsPrint.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LedgerAccoutnLayout.OptionsPrint.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LedgerAccoutnLayout.OptionsPrint.AppearanceItemCaption.Image = CType(resources.GetObject("LedgerAccoutnLayout.OptionsPrint.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LedgerAccoutnLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.LedgerAccoutnLayout.Root = Me.LayoutControlGroup1
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = My.Resources.Resources._exit
        Me.CancelBtn.ImageOptions.ImageIndex = CType(resources.GetObject("CancelBtn.ImageOptions.ImageIndex"), Integer)
        Me.CancelBtn.ImageOptions.SvgImage = CType(resources.GetObject("CancelBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.StyleController = Me.LedgerAccoutnLayout
        '
        'SaveBtn
        '
        resources.ApplyResources(Me.SaveBtn, "SaveBtn")
        Me.SaveBtn.ImageOptions.Image = My.Resources.Resources.save_share
        Me.SaveBtn.ImageOptions.ImageIndex = CType(resources.GetObject("SaveBtn.ImageOptions.ImageIndex"), Integer)
        Me.SaveBtn.ImageOptions.SvgImage = CType(resources.GetObject("SaveBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SaveBtn.Name = "SaveBtn"
        Me.SaveBtn.StyleController = Me.LedgerAccoutnLayout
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
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.EmptySpaceItem1, Me.LayoutControlItem5, Me.LayoutControlItem4, Me.LayoutControlItem3})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(864, 290)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.Control = Me.Grid
        Me.LayoutControlItem1.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem1.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem1.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(844, 226)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem4
        '
        resources.ApplyResources(Me.LayoutControlItem4, "LayoutControlItem4")
        Me.LayoutControlItem4.Control = Me.SaveBtn
        Me.LayoutControlItem4.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem4.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem4.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem4.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem4.Location = New System.Drawing.Point(594, 226)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(129, 44)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        resources.ApplyResources(Me.LayoutControlItem5, "LayoutControlItem5")
        Me.LayoutControlItem5.Control = Me.CancelBtn
        Me.LayoutControlItem5.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem5.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem5.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem5.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem5.Location = New System.Drawing.Point(723, 226)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(121, 44)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 226)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(465, 44)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem3
        '
        resources.ApplyResources(Me.LayoutControlItem3, "LayoutControlItem3")
        Me.LayoutControlItem3.Control = Me.OkBtn
        Me.LayoutControlItem3.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem3.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem3.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem3.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem3.Location = New System.Drawing.Point(465, 226)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(0, 31)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(36, 31)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(129, 44)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextToControlDistance = 0
        Me.LayoutControlItem3.TextVisible = False
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'RibbonStatusBar1
        '
        resources.ApplyResources(Me.RibbonStatusBar1, "RibbonStatusBar1")
        Me.RibbonStatusBar1.Name = "RibbonStatusBar1"
        Me.RibbonStatusBar1.Ribbon = Me.RibbonControl1
        '
        'RibbonControl1
        '
        resources.ApplyResources(Me.RibbonControl1, "RibbonControl1")
        '
        '
        '
        Me.RibbonControl1.ExpandCollapseItem.Id = 0
        Me.RibbonControl1.ExpandCollapseItem.ImageOptions.ImageIndex = CType(resources.GetObject("RibbonControl1.ExpandCollapseItem.ImageOptions.ImageIndex"), Integer)
        Me.RibbonControl1.ExpandCollapseItem.ImageOptions.LargeImageIndex = CType(resources.GetObject("RibbonControl1.ExpandCollapseItem.ImageOptions.LargeImageIndex"), Integer)
        Me.RibbonControl1.ExpandCollapseItem.ImageOptions.SvgImage = CType(resources.GetObject("RibbonControl1.ExpandCollapseItem.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RibbonControl1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl1.ExpandCollapseItem})
        Me.RibbonControl1.MaxItemId = 1
        Me.RibbonControl1.Name = "RibbonControl1"
        Me.RibbonControl1.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RibbonControl1.StatusBar = Me.RibbonStatusBar1
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup1, Me.RibbonPageGroup2})
        Me.RibbonPage1.ImageOptions.ImageIndex = CType(resources.GetObject("RibbonPage1.ImageOptions.ImageIndex"), Integer)
        Me.RibbonPage1.ImageOptions.SvgImage = CType(resources.GetObject("RibbonPage1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RibbonPage1.Name = "RibbonPage1"
        resources.ApplyResources(Me.RibbonPage1, "RibbonPage1")
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ImageOptions.ImageIndex = CType(resources.GetObject("RibbonPageGroup1.ImageOptions.ImageIndex"), Integer)
        Me.RibbonPageGroup1.ImageOptions.SvgImage = CType(resources.GetObject("RibbonPageGroup1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        resources.ApplyResources(Me.RibbonPageGroup1, "RibbonPageGroup1")
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.ImageOptions.ImageIndex = CType(resources.GetObject("RibbonPageGroup2.ImageOptions.ImageIndex"), Integer)
        Me.RibbonPageGroup2.ImageOptions.SvgImage = CType(resources.GetObject("RibbonPageGroup2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        resources.ApplyResources(Me.RibbonPageGroup2, "RibbonPageGroup2")
        '
        'RibbonPage2
        '
        Me.RibbonPage2.ImageOptions.ImageIndex = CType(resources.GetObject("RibbonPage2.ImageOptions.ImageIndex"), Integer)
        Me.RibbonPage2.ImageOptions.SvgImage = CType(resources.GetObject("RibbonPage2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RibbonPage2.Name = "RibbonPage2"
        resources.ApplyResources(Me.RibbonPage2, "RibbonPage2")
        '
        'AccountsFrm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBtn
        Me.Controls.Add(Me.LedgerAccoutnLayout)
        Me.Controls.Add(Me.RibbonStatusBar1)
        Me.Controls.Add(Me.RibbonControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "AccountsFrm"
        Me.Ribbon = Me.RibbonControl1
        Me.ShowInTaskbar = False
        Me.StatusBar = Me.RibbonStatusBar1
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KindCmb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LedgerAccoutnLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LedgerAccoutnLayout.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RibbonControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Grid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ColTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OkBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ColKind As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountListMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KindCmb As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents SaveBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LedgerAccoutnLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RibbonStatusBar1 As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents RibbonPage2 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonControl1 As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
End Class
