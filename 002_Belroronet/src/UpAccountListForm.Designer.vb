<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UpAccountListForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UpAccountListForm))
        Me.GridSpliter = New System.Windows.Forms.SplitContainer()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.HesabGrid = New DevExpress.XtraGrid.GridControl()
        Me.HesabGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.HesabGridLayoutManager = New GridLayoutManagerCTRL()
        Me.SelectedPersonLBL = New System.Windows.Forms.LinkLabel()
        Me.MainGridLayoutManager = New GridLayoutManagerCTRL()
        Me.GridLayoutMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuM = New System.Windows.Forms.ToolStripMenuItem()
        Me.Menu1 = New CustomMenuStrip()
        Me.ویرایشToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.معکوسکردنانتخابهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.حذفموقتانتخابهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.کپیدرحافظهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SaveMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.قابلتغییرToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowListHesabM = New System.Windows.Forms.ToolStripMenuItem()
        Me.عملیاتردیفهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.حسابToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpAccountAccountMenus1 = New UpAccountAccountMenus(Me.components)
        Me.UpAccountListContextMenu = New UpAccountAccountMenus(Me.components)
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.GridSpliter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GridSpliter.Panel1.SuspendLayout()
        Me.GridSpliter.Panel2.SuspendLayout()
        Me.GridSpliter.SuspendLayout()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.HesabGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HesabGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Menu1.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridSpliter
        '
        resources.ApplyResources(Me.GridSpliter, "GridSpliter")
        Me.GridSpliter.Name = "GridSpliter"
        '
        'GridSpliter.Panel1
        '
        resources.ApplyResources(Me.GridSpliter.Panel1, "GridSpliter.Panel1")
        Me.GridSpliter.Panel1.BackColor = System.Drawing.Color.Black
        Me.GridSpliter.Panel1.Controls.Add(Me.MainGrid)
        '
        'GridSpliter.Panel2
        '
        resources.ApplyResources(Me.GridSpliter.Panel2, "GridSpliter.Panel2")
        Me.GridSpliter.Panel2.Controls.Add(Me.Panel2)
        Me.GridSpliter.Panel2.Controls.Add(Me.Panel1)
        '
        'MainGrid
        '
        resources.ApplyResources(Me.MainGrid, "MainGrid")
        '
        'MainGrid.EmbeddedNavigator
        '
        Me.MainGrid.EmbeddedNavigator.AccessibleDescription = resources.GetString("MainGrid.EmbeddedNavigator.AccessibleDescription")
        Me.MainGrid.EmbeddedNavigator.AccessibleName = resources.GetString("MainGrid.EmbeddedNavigator.AccessibleName")
        Me.MainGrid.EmbeddedNavigator.AllowHtmlTextInToolTip = CType(resources.GetObject("MainGrid.EmbeddedNavigator.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.MainGrid.EmbeddedNavigator.Anchor = CType(resources.GetObject("MainGrid.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.MainGrid.EmbeddedNavigator.BackgroundImage = CType(resources.GetObject("MainGrid.EmbeddedNavigator.BackgroundImage"), System.Drawing.Image)
        Me.MainGrid.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("MainGrid.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.MainGrid.EmbeddedNavigator.ImeMode = CType(resources.GetObject("MainGrid.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.MainGrid.EmbeddedNavigator.MaximumSize = CType(resources.GetObject("MainGrid.EmbeddedNavigator.MaximumSize"), System.Drawing.Size)
        Me.MainGrid.EmbeddedNavigator.TextLocation = CType(resources.GetObject("MainGrid.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.MainGrid.EmbeddedNavigator.ToolTip = resources.GetString("MainGrid.EmbeddedNavigator.ToolTip")
        Me.MainGrid.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("MainGrid.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.MainGrid.EmbeddedNavigator.ToolTipTitle = resources.GetString("MainGrid.EmbeddedNavigator.ToolTipTitle")
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        Me.MainGridView.Appearance.ColumnFilterButtonActive.BackColor = CType(resources.GetObject("MainGridView.Appearance.ColumnFilterButtonActive.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.ColumnFilterButtonActive.BorderColor = CType(resources.GetObject("MainGridView.Appearance.ColumnFilterButtonActive.BorderColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.ColumnFilterButtonActive.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.ColumnFilterButtonActive.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.ColumnFilterButtonActive.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.ColumnFilterButtonActive.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.ColumnFilterButtonActive.ForeColor = CType(resources.GetObject("MainGridView.Appearance.ColumnFilterButtonActive.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.ColumnFilterButtonActive.GradientMode = CType(resources.GetObject("MainGridView.Appearance.ColumnFilterButtonActive.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.ColumnFilterButtonActive.Image = CType(resources.GetObject("MainGridView.Appearance.ColumnFilterButtonActive.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.ColumnFilterButtonActive.Options.UseBackColor = True
        Me.MainGridView.Appearance.ColumnFilterButtonActive.Options.UseBorderColor = True
        Me.MainGridView.Appearance.ColumnFilterButtonActive.Options.UseForeColor = True
        Me.MainGridView.Appearance.Empty.BackColor = CType(resources.GetObject("MainGridView.Appearance.Empty.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.Empty.BackColor2 = CType(resources.GetObject("MainGridView.Appearance.Empty.BackColor2"), System.Drawing.Color)
        Me.MainGridView.Appearance.Empty.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.Empty.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.Empty.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.Empty.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.Empty.GradientMode = CType(resources.GetObject("MainGridView.Appearance.Empty.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.Empty.Image = CType(resources.GetObject("MainGridView.Appearance.Empty.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.Empty.Options.UseBackColor = True
        Me.MainGridView.Appearance.EvenRow.BackColor = CType(resources.GetObject("MainGridView.Appearance.EvenRow.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.EvenRow.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.EvenRow.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.EvenRow.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.EvenRow.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.EvenRow.ForeColor = CType(resources.GetObject("MainGridView.Appearance.EvenRow.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.EvenRow.GradientMode = CType(resources.GetObject("MainGridView.Appearance.EvenRow.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.EvenRow.Image = CType(resources.GetObject("MainGridView.Appearance.EvenRow.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.EvenRow.Options.UseBackColor = True
        Me.MainGridView.Appearance.EvenRow.Options.UseForeColor = True
        Me.MainGridView.Appearance.FilterCloseButton.BackColor = CType(resources.GetObject("MainGridView.Appearance.FilterCloseButton.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FilterCloseButton.BorderColor = CType(resources.GetObject("MainGridView.Appearance.FilterCloseButton.BorderColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FilterCloseButton.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.FilterCloseButton.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.FilterCloseButton.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.FilterCloseButton.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.FilterCloseButton.ForeColor = CType(resources.GetObject("MainGridView.Appearance.FilterCloseButton.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FilterCloseButton.GradientMode = CType(resources.GetObject("MainGridView.Appearance.FilterCloseButton.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.FilterCloseButton.Image = CType(resources.GetObject("MainGridView.Appearance.FilterCloseButton.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.FilterCloseButton.Options.UseBackColor = True
        Me.MainGridView.Appearance.FilterCloseButton.Options.UseBorderColor = True
        Me.MainGridView.Appearance.FilterCloseButton.Options.UseForeColor = True
        Me.MainGridView.Appearance.FilterPanel.BackColor = CType(resources.GetObject("MainGridView.Appearance.FilterPanel.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FilterPanel.BorderColor = CType(resources.GetObject("MainGridView.Appearance.FilterPanel.BorderColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FilterPanel.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.FilterPanel.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.FilterPanel.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.FilterPanel.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.FilterPanel.ForeColor = CType(resources.GetObject("MainGridView.Appearance.FilterPanel.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FilterPanel.GradientMode = CType(resources.GetObject("MainGridView.Appearance.FilterPanel.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.FilterPanel.Image = CType(resources.GetObject("MainGridView.Appearance.FilterPanel.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.FilterPanel.Options.UseBackColor = True
        Me.MainGridView.Appearance.FilterPanel.Options.UseBorderColor = True
        Me.MainGridView.Appearance.FilterPanel.Options.UseForeColor = True
        Me.MainGridView.Appearance.FixedLine.BackColor = CType(resources.GetObject("MainGridView.Appearance.FixedLine.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FixedLine.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.FixedLine.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.FixedLine.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.FixedLine.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.FixedLine.GradientMode = CType(resources.GetObject("MainGridView.Appearance.FixedLine.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.FixedLine.Image = CType(resources.GetObject("MainGridView.Appearance.FixedLine.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.FixedLine.Options.UseBackColor = True
        Me.MainGridView.Appearance.FocusedCell.BackColor = CType(resources.GetObject("MainGridView.Appearance.FocusedCell.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FocusedCell.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.FocusedCell.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.FocusedCell.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.FocusedCell.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.FocusedCell.ForeColor = CType(resources.GetObject("MainGridView.Appearance.FocusedCell.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FocusedCell.GradientMode = CType(resources.GetObject("MainGridView.Appearance.FocusedCell.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.FocusedCell.Image = CType(resources.GetObject("MainGridView.Appearance.FocusedCell.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.FocusedCell.Options.UseBackColor = True
        Me.MainGridView.Appearance.FocusedCell.Options.UseForeColor = True
        Me.MainGridView.Appearance.FocusedRow.BackColor = CType(resources.GetObject("MainGridView.Appearance.FocusedRow.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FocusedRow.BorderColor = CType(resources.GetObject("MainGridView.Appearance.FocusedRow.BorderColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FocusedRow.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.FocusedRow.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.FocusedRow.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.FocusedRow.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.FocusedRow.ForeColor = CType(resources.GetObject("MainGridView.Appearance.FocusedRow.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FocusedRow.GradientMode = CType(resources.GetObject("MainGridView.Appearance.FocusedRow.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.FocusedRow.Image = CType(resources.GetObject("MainGridView.Appearance.FocusedRow.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.FocusedRow.Options.UseBackColor = True
        Me.MainGridView.Appearance.FocusedRow.Options.UseBorderColor = True
        Me.MainGridView.Appearance.FocusedRow.Options.UseForeColor = True
        Me.MainGridView.Appearance.FooterPanel.BackColor = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.BorderColor = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.BorderColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.FooterPanel.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.FooterPanel.ForeColor = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.FooterPanel.GradientMode = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.FooterPanel.Image = CType(resources.GetObject("MainGridView.Appearance.FooterPanel.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.FooterPanel.Options.UseBackColor = True
        Me.MainGridView.Appearance.FooterPanel.Options.UseBorderColor = True
        Me.MainGridView.Appearance.FooterPanel.Options.UseForeColor = True
        Me.MainGridView.Appearance.GroupButton.BackColor = CType(resources.GetObject("MainGridView.Appearance.GroupButton.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.GroupButton.BorderColor = CType(resources.GetObject("MainGridView.Appearance.GroupButton.BorderColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.GroupButton.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.GroupButton.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.GroupButton.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.GroupButton.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.GroupButton.ForeColor = CType(resources.GetObject("MainGridView.Appearance.GroupButton.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.GroupButton.GradientMode = CType(resources.GetObject("MainGridView.Appearance.GroupButton.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.GroupButton.Image = CType(resources.GetObject("MainGridView.Appearance.GroupButton.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.GroupButton.Options.UseBackColor = True
        Me.MainGridView.Appearance.GroupButton.Options.UseBorderColor = True
        Me.MainGridView.Appearance.GroupButton.Options.UseForeColor = True
        Me.MainGridView.Appearance.GroupFooter.BackColor = CType(resources.GetObject("MainGridView.Appearance.GroupFooter.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.GroupFooter.BorderColor = CType(resources.GetObject("MainGridView.Appearance.GroupFooter.BorderColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.GroupFooter.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.GroupFooter.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.GroupFooter.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.GroupFooter.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.GroupFooter.GradientMode = CType(resources.GetObject("MainGridView.Appearance.GroupFooter.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.GroupFooter.Image = CType(resources.GetObject("MainGridView.Appearance.GroupFooter.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.GroupFooter.Options.UseBackColor = True
        Me.MainGridView.Appearance.GroupFooter.Options.UseBorderColor = True
        Me.MainGridView.Appearance.GroupPanel.BackColor = CType(resources.GetObject("MainGridView.Appearance.GroupPanel.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.GroupPanel.BackColor2 = CType(resources.GetObject("MainGridView.Appearance.GroupPanel.BackColor2"), System.Drawing.Color)
        Me.MainGridView.Appearance.GroupPanel.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.GroupPanel.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.GroupPanel.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.GroupPanel.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.GroupPanel.ForeColor = CType(resources.GetObject("MainGridView.Appearance.GroupPanel.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.GroupPanel.GradientMode = CType(resources.GetObject("MainGridView.Appearance.GroupPanel.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.GroupPanel.Image = CType(resources.GetObject("MainGridView.Appearance.GroupPanel.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.GroupPanel.Options.UseBackColor = True
        Me.MainGridView.Appearance.GroupPanel.Options.UseForeColor = True
        Me.MainGridView.Appearance.GroupRow.BackColor = CType(resources.GetObject("MainGridView.Appearance.GroupRow.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.GroupRow.BorderColor = CType(resources.GetObject("MainGridView.Appearance.GroupRow.BorderColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.GroupRow.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.GroupRow.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.GroupRow.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.GroupRow.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.GroupRow.ForeColor = CType(resources.GetObject("MainGridView.Appearance.GroupRow.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.GroupRow.GradientMode = CType(resources.GetObject("MainGridView.Appearance.GroupRow.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.GroupRow.Image = CType(resources.GetObject("MainGridView.Appearance.GroupRow.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.GroupRow.Options.UseBackColor = True
        Me.MainGridView.Appearance.GroupRow.Options.UseBorderColor = True
        Me.MainGridView.Appearance.GroupRow.Options.UseForeColor = True
        Me.MainGridView.Appearance.HeaderPanel.BackColor = CType(resources.GetObject("MainGridView.Appearance.HeaderPanel.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.HeaderPanel.BorderColor = CType(resources.GetObject("MainGridView.Appearance.HeaderPanel.BorderColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.HeaderPanel.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.HeaderPanel.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.HeaderPanel.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.HeaderPanel.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.HeaderPanel.ForeColor = CType(resources.GetObject("MainGridView.Appearance.HeaderPanel.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.HeaderPanel.GradientMode = CType(resources.GetObject("MainGridView.Appearance.HeaderPanel.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.HeaderPanel.Image = CType(resources.GetObject("MainGridView.Appearance.HeaderPanel.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.MainGridView.Appearance.HeaderPanel.Options.UseBorderColor = True
        Me.MainGridView.Appearance.HeaderPanel.Options.UseForeColor = True
        Me.MainGridView.Appearance.HideSelectionRow.BackColor = CType(resources.GetObject("MainGridView.Appearance.HideSelectionRow.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.HideSelectionRow.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.HideSelectionRow.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.HideSelectionRow.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.HideSelectionRow.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.HideSelectionRow.ForeColor = CType(resources.GetObject("MainGridView.Appearance.HideSelectionRow.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.HideSelectionRow.GradientMode = CType(resources.GetObject("MainGridView.Appearance.HideSelectionRow.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.HideSelectionRow.Image = CType(resources.GetObject("MainGridView.Appearance.HideSelectionRow.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.MainGridView.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.MainGridView.Appearance.HorzLine.BackColor = CType(resources.GetObject("MainGridView.Appearance.HorzLine.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.HorzLine.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.HorzLine.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.HorzLine.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.HorzLine.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.HorzLine.GradientMode = CType(resources.GetObject("MainGridView.Appearance.HorzLine.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.HorzLine.Image = CType(resources.GetObject("MainGridView.Appearance.HorzLine.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.HorzLine.Options.UseBackColor = True
        Me.MainGridView.Appearance.OddRow.BackColor = CType(resources.GetObject("MainGridView.Appearance.OddRow.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.OddRow.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.OddRow.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.OddRow.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.OddRow.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.OddRow.ForeColor = CType(resources.GetObject("MainGridView.Appearance.OddRow.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.OddRow.GradientMode = CType(resources.GetObject("MainGridView.Appearance.OddRow.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.OddRow.Image = CType(resources.GetObject("MainGridView.Appearance.OddRow.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.OddRow.Options.UseBackColor = True
        Me.MainGridView.Appearance.OddRow.Options.UseForeColor = True
        Me.MainGridView.Appearance.Preview.BackColor = CType(resources.GetObject("MainGridView.Appearance.Preview.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.Preview.Font = CType(resources.GetObject("MainGridView.Appearance.Preview.Font"), System.Drawing.Font)
        Me.MainGridView.Appearance.Preview.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.Preview.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.Preview.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.Preview.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.Preview.ForeColor = CType(resources.GetObject("MainGridView.Appearance.Preview.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.Preview.GradientMode = CType(resources.GetObject("MainGridView.Appearance.Preview.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.Preview.Image = CType(resources.GetObject("MainGridView.Appearance.Preview.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.Preview.Options.UseBackColor = True
        Me.MainGridView.Appearance.Preview.Options.UseFont = True
        Me.MainGridView.Appearance.Preview.Options.UseForeColor = True
        Me.MainGridView.Appearance.Row.BackColor = CType(resources.GetObject("MainGridView.Appearance.Row.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.Row.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.Row.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.Row.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.Row.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.Row.ForeColor = CType(resources.GetObject("MainGridView.Appearance.Row.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.Row.GradientMode = CType(resources.GetObject("MainGridView.Appearance.Row.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.Row.Image = CType(resources.GetObject("MainGridView.Appearance.Row.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.Row.Options.UseBackColor = True
        Me.MainGridView.Appearance.Row.Options.UseForeColor = True
        Me.MainGridView.Appearance.RowSeparator.BackColor = CType(resources.GetObject("MainGridView.Appearance.RowSeparator.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.RowSeparator.BackColor2 = CType(resources.GetObject("MainGridView.Appearance.RowSeparator.BackColor2"), System.Drawing.Color)
        Me.MainGridView.Appearance.RowSeparator.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.RowSeparator.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.RowSeparator.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.RowSeparator.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.RowSeparator.GradientMode = CType(resources.GetObject("MainGridView.Appearance.RowSeparator.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.RowSeparator.Image = CType(resources.GetObject("MainGridView.Appearance.RowSeparator.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.RowSeparator.Options.UseBackColor = True
        Me.MainGridView.Appearance.SelectedRow.BackColor = CType(resources.GetObject("MainGridView.Appearance.SelectedRow.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.SelectedRow.BorderColor = CType(resources.GetObject("MainGridView.Appearance.SelectedRow.BorderColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.SelectedRow.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.SelectedRow.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.SelectedRow.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.SelectedRow.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.SelectedRow.ForeColor = CType(resources.GetObject("MainGridView.Appearance.SelectedRow.ForeColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.SelectedRow.GradientMode = CType(resources.GetObject("MainGridView.Appearance.SelectedRow.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.SelectedRow.Image = CType(resources.GetObject("MainGridView.Appearance.SelectedRow.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.SelectedRow.Options.UseBackColor = True
        Me.MainGridView.Appearance.SelectedRow.Options.UseBorderColor = True
        Me.MainGridView.Appearance.SelectedRow.Options.UseForeColor = True
        Me.MainGridView.Appearance.TopNewRow.BackColor = CType(resources.GetObject("MainGridView.Appearance.TopNewRow.BackColor"), System.Drawing.Color)
        Me.MainGridView.Appearance.TopNewRow.FontSizeDelta = CType(resources.GetObject("MainGridView.Appearance.TopNewRow.FontSizeDelta"), Integer)
        Me.MainGridView.Appearance.TopNewRow.FontStyleDelta = CType(resources.GetObject("MainGridView.Appearance.TopNewRow.FontStyleDelta"), System.Drawing.FontStyle)
        Me.MainGridView.Appearance.TopNewRow.GradientMode = CType(resources.GetObject("MainGridView.Appearance.TopNewRow.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.MainGridView.Appearance.TopNewRow.Image = CType(resources.GetObject("MainGridView.Appearance.TopNewRow.Image"), System.Drawing.Image)
        Me.MainGridView.Appearance.TopNewRow.Options.UseBackColor = True
        resources.ApplyResources(Me.MainGridView, "MainGridView")
        Me.MainGridView.CustomizationFormBounds = New System.Drawing.Rectangle(1062, 521, 0, 141)
        Me.MainGridView.DetailHeight = 268
        Me.MainGridView.FixedLineWidth = 3
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsFilter.UseNewCustomFilterDialog = True
        Me.MainGridView.OptionsView.EnableAppearanceEvenRow = True
        Me.MainGridView.OptionsView.EnableAppearanceOddRow = True
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.HesabGrid)
        Me.Panel2.Name = "Panel2"
        '
        'HesabGrid
        '
        resources.ApplyResources(Me.HesabGrid, "HesabGrid")
        '
        'HesabGrid.EmbeddedNavigator
        '
        Me.HesabGrid.EmbeddedNavigator.AccessibleDescription = resources.GetString("HesabGrid.EmbeddedNavigator.AccessibleDescription")
        Me.HesabGrid.EmbeddedNavigator.AccessibleName = resources.GetString("HesabGrid.EmbeddedNavigator.AccessibleName")
        Me.HesabGrid.EmbeddedNavigator.AllowHtmlTextInToolTip = CType(resources.GetObject("HesabGrid.EmbeddedNavigator.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.HesabGrid.EmbeddedNavigator.Anchor = CType(resources.GetObject("HesabGrid.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.HesabGrid.EmbeddedNavigator.BackgroundImage = CType(resources.GetObject("HesabGrid.EmbeddedNavigator.BackgroundImage"), System.Drawing.Image)
        Me.HesabGrid.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("HesabGrid.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.HesabGrid.EmbeddedNavigator.ImeMode = CType(resources.GetObject("HesabGrid.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.HesabGrid.EmbeddedNavigator.MaximumSize = CType(resources.GetObject("HesabGrid.EmbeddedNavigator.MaximumSize"), System.Drawing.Size)
        Me.HesabGrid.EmbeddedNavigator.TextLocation = CType(resources.GetObject("HesabGrid.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.HesabGrid.EmbeddedNavigator.ToolTip = resources.GetString("HesabGrid.EmbeddedNavigator.ToolTip")
        Me.HesabGrid.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("HesabGrid.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.HesabGrid.EmbeddedNavigator.ToolTipTitle = resources.GetString("HesabGrid.EmbeddedNavigator.ToolTipTitle")
        Me.HesabGrid.MainView = Me.HesabGridView
        Me.HesabGrid.Name = "HesabGrid"
        Me.HesabGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.HesabGridView})
        '
        'HesabGridView
        '
        resources.ApplyResources(Me.HesabGridView, "HesabGridView")
        Me.HesabGridView.DetailHeight = 268
        Me.HesabGridView.FixedLineWidth = 3
        Me.HesabGridView.GridControl = Me.HesabGrid
        Me.HesabGridView.Name = "HesabGridView"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Controls.Add(Me.HesabGridLayoutManager)
        Me.Panel1.Controls.Add(Me.SelectedPersonLBL)
        Me.Panel1.Name = "Panel1"
        '
        'HesabGridLayoutManager
        '
        resources.ApplyResources(Me.HesabGridLayoutManager, "HesabGridLayoutManager")
        Me.HesabGridLayoutManager.BackColor = System.Drawing.Color.Transparent
        Me.HesabGridLayoutManager.GL = Nothing
        Me.HesabGridLayoutManager.GridControl = Me.HesabGrid
        Me.HesabGridLayoutManager.GridInfoObject = Nothing
        Me.HesabGridLayoutManager.GridLayoutMenu = Nothing
        Me.HesabGridLayoutManager.GridMenuEnable = True
        Me.HesabGridLayoutManager.GridMenuVisible = True
        Me.HesabGridLayoutManager.GridView = Me.HesabGridView
        Me.HesabGridLayoutManager.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.HesabGridLayoutManager.Name = "HesabGridLayoutManager"
        Me.HesabGridLayoutManager.NoAutoRowNo = False
        Me.HesabGridLayoutManager.PrintMenu = Nothing
        Me.HesabGridLayoutManager.PrintMenuVisible = True
        Me.HesabGridLayoutManager.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.HesabGridLayoutManager.RefreshMenuVisible = True
        Me.HesabGridLayoutManager.RP = Nothing
        Me.HesabGridLayoutManager.SearchMenuVisible = True
        '
        'SelectedPersonLBL
        '
        resources.ApplyResources(Me.SelectedPersonLBL, "SelectedPersonLBL")
        Me.SelectedPersonLBL.BackColor = System.Drawing.Color.Transparent
        Me.SelectedPersonLBL.LinkColor = System.Drawing.Color.White
        Me.SelectedPersonLBL.Name = "SelectedPersonLBL"
        Me.SelectedPersonLBL.TabStop = True
        Me.SelectedPersonLBL.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'MainGridLayoutManager
        '
        resources.ApplyResources(Me.MainGridLayoutManager, "MainGridLayoutManager")
        Me.MainGridLayoutManager.BackColor = System.Drawing.Color.Transparent
        Me.MainGridLayoutManager.GL = Nothing
        Me.MainGridLayoutManager.GridControl = Me.MainGrid
        Me.MainGridLayoutManager.GridInfoObject = Nothing
        Me.MainGridLayoutManager.GridLayoutMenu = Me.GridLayoutMenu
        Me.MainGridLayoutManager.GridMenuEnable = True
        Me.MainGridLayoutManager.GridMenuVisible = True
        Me.MainGridLayoutManager.GridView = Me.MainGridView
        Me.MainGridLayoutManager.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.MainGridLayoutManager.Name = "MainGridLayoutManager"
        Me.MainGridLayoutManager.NoAutoRowNo = False
        Me.MainGridLayoutManager.PrintMenu = Me.PrintMenuM
        Me.MainGridLayoutManager.PrintMenuVisible = True
        Me.MainGridLayoutManager.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.MainGridLayoutManager.RefreshMenuVisible = True
        Me.MainGridLayoutManager.RP = Nothing
        Me.MainGridLayoutManager.SearchMenuVisible = True
        '
        'GridLayoutMenu
        '
        resources.ApplyResources(Me.GridLayoutMenu, "GridLayoutMenu")
        Me.GridLayoutMenu.Name = "GridLayoutMenu"
        '
        'PrintMenuM
        '
        resources.ApplyResources(Me.PrintMenuM, "PrintMenuM")
        Me.PrintMenuM.Name = "PrintMenuM"
        '
        'Menu1
        '
        resources.ApplyResources(Me.Menu1, "Menu1")
        Me.Menu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.Menu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintMenuM, Me.ویرایشToolStripMenuItem, Me.ToolStripMenuItem5, Me.عملیاتردیفهاToolStripMenuItem, Me.حسابToolStripMenuItem})
        Me.Menu1.Name = "Menu1"
        '
        'ویرایشToolStripMenuItem
        '
        resources.ApplyResources(Me.ویرایشToolStripMenuItem, "ویرایشToolStripMenuItem")
        Me.ویرایشToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.معکوسکردنانتخابهاToolStripMenuItem, Me.حذفموقتانتخابهاToolStripMenuItem, Me.کپیدرحافظهToolStripMenuItem, Me.ToolStripSeparator2, Me.SaveMenu, Me.قابلتغییرToolStripMenuItem, Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem})
        Me.ویرایشToolStripMenuItem.Name = "ویرایشToolStripMenuItem"
        '
        'معکوسکردنانتخابهاToolStripMenuItem
        '
        resources.ApplyResources(Me.معکوسکردنانتخابهاToolStripMenuItem, "معکوسکردنانتخابهاToolStripMenuItem")
        Me.معکوسکردنانتخابهاToolStripMenuItem.Name = "معکوسکردنانتخابهاToolStripMenuItem"
        '
        'حذفموقتانتخابهاToolStripMenuItem
        '
        resources.ApplyResources(Me.حذفموقتانتخابهاToolStripMenuItem, "حذفموقتانتخابهاToolStripMenuItem")
        Me.حذفموقتانتخابهاToolStripMenuItem.Name = "حذفموقتانتخابهاToolStripMenuItem"
        '
        'کپیدرحافظهToolStripMenuItem
        '
        resources.ApplyResources(Me.کپیدرحافظهToolStripMenuItem, "کپیدرحافظهToolStripMenuItem")
        Me.کپیدرحافظهToolStripMenuItem.Name = "کپیدرحافظهToolStripMenuItem"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'SaveMenu
        '
        resources.ApplyResources(Me.SaveMenu, "SaveMenu")
        Me.SaveMenu.Name = "SaveMenu"
        '
        'قابلتغییرToolStripMenuItem
        '
        resources.ApplyResources(Me.قابلتغییرToolStripMenuItem, "قابلتغییرToolStripMenuItem")
        Me.قابلتغییرToolStripMenuItem.Name = "قابلتغییرToolStripMenuItem"
        '
        'نوشتاطلاعاتجمعیدرستونToolStripMenuItem
        '
        resources.ApplyResources(Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem, "نوشتاطلاعاتجمعیدرستونToolStripMenuItem")
        Me.نوشتاطلاعاتجمعیدرستونToolStripMenuItem.Name = "نوشتاطلاعاتجمعیدرستونToolStripMenuItem"
        '
        'ToolStripMenuItem5
        '
        resources.ApplyResources(Me.ToolStripMenuItem5, "ToolStripMenuItem5")
        Me.ToolStripMenuItem5.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowListHesabM, Me.GridLayoutMenu})
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        '
        'ShowListHesabM
        '
        resources.ApplyResources(Me.ShowListHesabM, "ShowListHesabM")
        Me.ShowListHesabM.Checked = True
        Me.ShowListHesabM.CheckOnClick = True
        Me.ShowListHesabM.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ShowListHesabM.Name = "ShowListHesabM"
        '
        'عملیاتردیفهاToolStripMenuItem
        '
        resources.ApplyResources(Me.عملیاتردیفهاToolStripMenuItem, "عملیاتردیفهاToolStripMenuItem")
        Me.عملیاتردیفهاToolStripMenuItem.Name = "عملیاتردیفهاToolStripMenuItem"
        '
        'حسابToolStripMenuItem
        '
        resources.ApplyResources(Me.حسابToolStripMenuItem, "حسابToolStripMenuItem")
        Me.حسابToolStripMenuItem.Name = "حسابToolStripMenuItem"
        '
        'UpAccountAccountMenus1
        '
        Me.UpAccountAccountMenus1.Grid = Nothing
        Me.UpAccountAccountMenus1.MainMenu = Me.حسابToolStripMenuItem
        '
        'UpAccountListContextMenu
        '
        Me.UpAccountListContextMenu.Grid = Me.MainGrid
        Me.UpAccountListContextMenu.MainMenu = Nothing
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'LayoutControl1
        '
        resources.ApplyResources(Me.LayoutControl1, "LayoutControl1")
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontSizeDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontSizeDelta"), Integer)
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontStyleDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.GradientMode = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.Image = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.Image"), System.Drawing.Image)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.FontSizeDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.FontSizeDelta"), Integer)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.FontStyleDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.GradientMode = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.Image = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.Image"), System.Drawing.Image)
        Me.LayoutControl1.Controls.Add(Me.MainGridLayoutManager)
        Me.LayoutControl1.Controls.Add(Me.GridSpliter)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1108, 460, 812, 500))
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontSizeDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontSizeDelta"), Integer)
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontStyleDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.GradientMode = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.Image = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.Image"), System.Drawing.Image)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.FontSizeDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.FontSizeDelta"), Integer)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.FontStyleDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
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
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(788, 461)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.Control = Me.GridSpliter
        Me.LayoutControlItem1.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem1.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem1.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(768, 415)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        resources.ApplyResources(Me.LayoutControlItem2, "LayoutControlItem2")
        Me.LayoutControlItem2.Control = Me.MainGridLayoutManager
        Me.LayoutControlItem2.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem2.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem2.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(768, 26)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'UpAccountListForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.Menu1)
        Me.MaximizeBox = False
        Me.Name = "UpAccountListForm"
        Me.TopMost = True
        Me.GridSpliter.Panel1.ResumeLayout(False)
        Me.GridSpliter.Panel2.ResumeLayout(False)
        CType(Me.GridSpliter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GridSpliter.ResumeLayout(False)
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.HesabGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HesabGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Menu1.ResumeLayout(False)
        Me.Menu1.PerformLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents عملیاتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents مرتبسازیToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents نمایشToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents تنظیماتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents تعریفشخصجدیدToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents تغییرمشخصاتشخصToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents حذفحسابشخصToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents بازگشتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents بازگشتToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents Menu1 As CustomMenuStrip
    Friend WithEvents ToolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents GridSpliter As SplitContainer
    Friend WithEvents ShowListHesabM As ToolStripMenuItem
    Friend WithEvents SelectedPersonLBL As LinkLabel
    Friend WithEvents GridLayoutController1 As GridLayoutController
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents HesabGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents HesabGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents MainGridLayoutManager As GridLayoutManagerCTRL
    Friend WithEvents HesabGridLayoutManager As GridLayoutManagerCTRL
    Friend WithEvents GridLayoutMenu As ToolStripMenuItem
    Friend WithEvents PrintMenuM As ToolStripMenuItem
    Friend WithEvents ویرایشToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents معکوسکردنانتخابهاToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents حذفموقتانتخابهاToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents عملیاتردیفهاToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents کپیدرحافظهToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UpAccountAccountMenus1 As UpAccountAccountMenus
    Friend WithEvents UpAccountListContextMenu As UpAccountAccountMenus
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents حسابToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents SaveMenu As ToolStripMenuItem
    Friend WithEvents قابلتغییرToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents نوشتاطلاعاتجمعیدرستونToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
End Class
