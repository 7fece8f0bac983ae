<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SubAccountsFrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SubAccountsFrm))
        Me.Grid = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSecLevel = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SeclevelCmb = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.ColCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColCredit = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CreditTxt = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.OkBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SeclevelCmb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CreditTxt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Grid
        '
        resources.ApplyResources(Me.Grid, "Grid")
        Me.Grid.EmbeddedNavigator.Margin = CType(resources.GetObject("Grid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.Grid.MainView = Me.GridView
        Me.Grid.Name = "Grid"
        Me.Grid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.SeclevelCmb, Me.CreditTxt})
        Me.Grid.TabStop = False
        Me.Grid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'GridView
        '
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColTitle, Me.ColSecLevel, Me.ColCode, Me.ColCredit, Me.GridColumn1})
        Me.GridView.DetailHeight = 431
        Me.GridView.GridControl = Me.Grid
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsMenu.EnableColumnMenu = False
        Me.GridView.OptionsMenu.EnableFooterMenu = False
        Me.GridView.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView.OptionsNavigation.UseTabKey = False
        Me.GridView.OptionsSelection.MultiSelect = True
        Me.GridView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView.OptionsView.ShowDetailButtons = False
        Me.GridView.OptionsView.ShowGroupPanel = False
        Me.GridView.PaintStyleName = "Skin"
        '
        'ColTitle
        '
        Me.ColTitle.AppearanceCell.Options.UseTextOptions = True
        Me.ColTitle.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColTitle.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTitle.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColTitle, "ColTitle")
        Me.ColTitle.FieldName = "Title"
        Me.ColTitle.MinWidth = 23
        Me.ColTitle.Name = "ColTitle"
        '
        'ColSecLevel
        '
        Me.ColSecLevel.AppearanceCell.Options.UseTextOptions = True
        Me.ColSecLevel.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSecLevel.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSecLevel.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColSecLevel, "ColSecLevel")
        Me.ColSecLevel.ColumnEdit = Me.SeclevelCmb
        Me.ColSecLevel.FieldName = "SecurLevel"
        Me.ColSecLevel.MinWidth = 23
        Me.ColSecLevel.Name = "ColSecLevel"
        Me.ColSecLevel.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        '
        'SeclevelCmb
        '
        Me.SeclevelCmb.Appearance.BackColor = CType(resources.GetObject("SeclevelCmb.Appearance.BackColor"), System.Drawing.Color)
        Me.SeclevelCmb.Appearance.Options.UseBackColor = True
        Me.SeclevelCmb.AppearanceDropDown.Options.UseTextOptions = True
        Me.SeclevelCmb.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        resources.ApplyResources(Me.SeclevelCmb, "SeclevelCmb")
        Me.SeclevelCmb.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SeclevelCmb.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SeclevelCmb.DisplayMember = "Caption"
        Me.SeclevelCmb.Name = "SeclevelCmb"
        Me.SeclevelCmb.ShowFooter = False
        Me.SeclevelCmb.ShowHeader = False
        Me.SeclevelCmb.ValueMember = "Value"
        '
        'ColCode
        '
        Me.ColCode.AppearanceCell.Options.UseTextOptions = True
        Me.ColCode.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCode.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCode.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColCode, "ColCode")
        Me.ColCode.FieldName = "AccountSysCode"
        Me.ColCode.MinWidth = 23
        Me.ColCode.Name = "ColCode"
        Me.ColCode.OptionsColumn.AllowEdit = False
        '
        'ColCredit
        '
        Me.ColCredit.AppearanceCell.Options.UseTextOptions = True
        Me.ColCredit.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColCredit.AppearanceHeader.Options.UseTextOptions = True
        Me.ColCredit.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColCredit, "ColCredit")
        Me.ColCredit.ColumnEdit = Me.CreditTxt
        Me.ColCredit.FieldName = "CreditLimit"
        Me.ColCredit.MinWidth = 23
        Me.ColCredit.Name = "ColCredit"
        Me.ColCredit.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        '
        'CreditTxt
        '
        Me.CreditTxt.Appearance.BackColor = CType(resources.GetObject("CreditTxt.Appearance.BackColor"), System.Drawing.Color)
        Me.CreditTxt.Appearance.Options.UseBackColor = True
        resources.ApplyResources(Me.CreditTxt, "CreditTxt")
        Me.CreditTxt.Mask.EditMask = resources.GetString("CreditTxt.Mask.EditMask")
        Me.CreditTxt.Mask.MaskType = CType(resources.GetObject("CreditTxt.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.CreditTxt.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("CreditTxt.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.CreditTxt.Name = "CreditTxt"
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn1, "GridColumn1")
        Me.GridColumn1.FieldName = "BedehkarOnly"
        Me.GridColumn1.MinWidth = 23
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        '
        'OkBtn
        '
        resources.ApplyResources(Me.OkBtn, "OkBtn")
        Me.OkBtn.ImageOptions.Image = My.Resources.Resources.save_share
        Me.OkBtn.Name = "OkBtn"
        Me.OkBtn.StyleController = Me.LayoutControl1
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.CancelBtn)
        Me.LayoutControl1.Controls.Add(Me.OkBtn)
        Me.LayoutControl1.Controls.Add(Me.Grid)
        resources.ApplyResources(Me.LayoutControl1, "LayoutControl1")
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = My.Resources.Resources._exit
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.StyleController = Me.LayoutControl1
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.EmptySpaceItem1, Me.LayoutControlItem3, Me.LayoutControlItem4})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(776, 373)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.Grid
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(756, 309)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 309)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(450, 44)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.OkBtn
        Me.LayoutControlItem3.Location = New System.Drawing.Point(450, 309)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(155, 44)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.CancelBtn
        Me.LayoutControlItem4.Location = New System.Drawing.Point(605, 309)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(151, 44)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'SubAccountsFrm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBtn
        Me.Controls.Add(Me.LayoutControl1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "SubAccountsFrm"
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SeclevelCmb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CreditTxt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Grid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ColTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents OkBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ColSecLevel As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SeclevelCmb As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents ColCredit As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CreditTxt As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
End Class
