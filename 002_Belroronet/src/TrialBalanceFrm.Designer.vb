<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrialBalanceFrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrialBalanceFrm))
        Dim TreeListFormatRule1 As DevExpress.XtraTreeList.StyleFormatConditions.TreeListFormatRule = New DevExpress.XtraTreeList.StyleFormatConditions.TreeListFormatRule()
        Dim FormatConditionRuleValue1 As DevExpress.XtraEditors.FormatConditionRuleValue = New DevExpress.XtraEditors.FormatConditionRuleValue()
        Dim TreeListFormatRule2 As DevExpress.XtraTreeList.StyleFormatConditions.TreeListFormatRule = New DevExpress.XtraTreeList.StyleFormatConditions.TreeListFormatRule()
        Dim FormatConditionRuleValue2 As DevExpress.XtraEditors.FormatConditionRuleValue = New DevExpress.XtraEditors.FormatConditionRuleValue()
        Dim TreeListFormatRule3 As DevExpress.XtraTreeList.StyleFormatConditions.TreeListFormatRule = New DevExpress.XtraTreeList.StyleFormatConditions.TreeListFormatRule()
        Dim FormatConditionRuleValue3 As DevExpress.XtraEditors.FormatConditionRuleValue = New DevExpress.XtraEditors.FormatConditionRuleValue()
        Me.colType = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colAccountName = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.GridLayoutManagerCTRL1 = New GridLayoutManagerCTRL()
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.ProjectCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.EndDateBox = New PelvaVel.DateBoxPro()
        Me.StartDateBox = New PelvaVel.DateBoxPro()
        Me.Level3LayoutManagerCTRL = New GridLayoutManagerCTRL()
        Me.Level3Grid = New DevExpress.XtraGrid.GridControl()
        Me.Level3View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Level1LayoutManagerCTRL = New GridLayoutManagerCTRL()
        Me.Level1Grid = New DevExpress.XtraGrid.GridControl()
        Me.Level1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Level2LayoutManagerCTRL = New GridLayoutManagerCTRL()
        Me.Level2Grid = New DevExpress.XtraGrid.GridControl()
        Me.Level2View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.MainTreeList = New DevExpress.XtraTreeList.TreeList()
        Me.treeListBand5 = New DevExpress.XtraTreeList.Columns.TreeListBand()
        Me.treeListBand4 = New DevExpress.XtraTreeList.Columns.TreeListBand()
        Me.colFirsDebtor = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colFirstCreditor = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.treeListBand3 = New DevExpress.XtraTreeList.Columns.TreeListBand()
        Me.colBeforDebtor = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colBeforCreditor = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.treeListBand2 = New DevExpress.XtraTreeList.Columns.TreeListBand()
        Me.colTurnoverDebtor = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colTurnoverCreditor = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.treeListBand1 = New DevExpress.XtraTreeList.Columns.TreeListBand()
        Me.colBalanceDebtor = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.colBalanceCreditor = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.StartDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EndDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.ProjectLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Level1Tab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Level2Tab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Level3Tab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Level3Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Level3View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Level1Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Level1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Level2Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Level2View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainTreeList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Level1Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Level2Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Level3Tab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'colType
        '
        Me.colType.Caption = "نوع"
        Me.colType.FieldName = "Type"
        Me.colType.MinWidth = 23
        Me.colType.Name = "colType"
        Me.colType.Width = 99
        '
        'colAccountName
        '
        Me.colAccountName.Caption = "حساب"
        Me.colAccountName.FieldName = "Title"
        Me.colAccountName.MinWidth = 23
        Me.colAccountName.Name = "colAccountName"
        Me.colAccountName.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.colAccountName.Visible = True
        Me.colAccountName.VisibleIndex = 0
        Me.colAccountName.Width = 152
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.GridLayoutManagerCTRL1)
        Me.MainLayout.Controls.Add(Me.btnPrint)
        Me.MainLayout.Controls.Add(Me.SimpleButton1)
        Me.MainLayout.Controls.Add(Me.ProjectCmb)
        Me.MainLayout.Controls.Add(Me.EndDateBox)
        Me.MainLayout.Controls.Add(Me.StartDateBox)
        Me.MainLayout.Controls.Add(Me.MainTreeList)
        Me.MainLayout.Controls.Add(Me.Level3LayoutManagerCTRL)
        Me.MainLayout.Controls.Add(Me.Level3Grid)
        Me.MainLayout.Controls.Add(Me.Level1LayoutManagerCTRL)
        Me.MainLayout.Controls.Add(Me.Level1Grid)
        Me.MainLayout.Controls.Add(Me.Level2LayoutManagerCTRL)
        Me.MainLayout.Controls.Add(Me.Level2Grid)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7})
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1108, 200, 812, 500))
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(1150, 510)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'GridLayoutManagerCTRL1
        '
        Me.GridLayoutManagerCTRL1.BackColor = System.Drawing.Color.Transparent
        Me.GridLayoutManagerCTRL1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GridLayoutManagerCTRL1.GL = Nothing
        Me.GridLayoutManagerCTRL1.GridControl = Nothing
        Me.GridLayoutManagerCTRL1.GridInfoObject = Nothing
        Me.GridLayoutManagerCTRL1.GridLayoutMenu = Nothing
        Me.GridLayoutManagerCTRL1.GridMenuEnable = True
        Me.GridLayoutManagerCTRL1.GridMenuVisible = False
        Me.GridLayoutManagerCTRL1.GridView = Nothing
        Me.GridLayoutManagerCTRL1.Location = New System.Drawing.Point(158, 108)
        Me.GridLayoutManagerCTRL1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.GridLayoutManagerCTRL1.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRL1.Name = "GridLayoutManagerCTRL1"
        Me.GridLayoutManagerCTRL1.NoAutoRowNo = False
        Me.GridLayoutManagerCTRL1.PrintMenu = Nothing
        Me.GridLayoutManagerCTRL1.PrintMenuVisible = False
        Me.GridLayoutManagerCTRL1.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRL1.RefreshMenuVisible = False
        Me.GridLayoutManagerCTRL1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GridLayoutManagerCTRL1.RP = Nothing
        Me.GridLayoutManagerCTRL1.SearchMenuVisible = False
        Me.GridLayoutManagerCTRL1.Size = New System.Drawing.Size(965, 33)
        Me.GridLayoutManagerCTRL1.TabIndex = 72
        '
        'btnPrint
        '
        Me.btnPrint.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.BottomCenter
        Me.btnPrint.Location = New System.Drawing.Point(1091, 12)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(46, 36)
        Me.btnPrint.StyleController = Me.MainLayout
        Me.btnPrint.TabIndex = 68
        '
        'SimpleButton1
        '
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(13, 12)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(166, 36)
        Me.SimpleButton1.StyleController = Me.MainLayout
        Me.SimpleButton1.TabIndex = 67
        Me.SimpleButton1.Text = "بازخوانی اصلاعات"
        '
        'ProjectCmb
        '
        Me.ProjectCmb.Location = New System.Drawing.Point(183, 12)
        Me.ProjectCmb.MaximumSize = New System.Drawing.Size(0, 50)
        Me.ProjectCmb.MinimumSize = New System.Drawing.Size(0, 22)
        Me.ProjectCmb.Name = "ProjectCmb"
        Me.ProjectCmb.Properties.AutoHeight = False
        Me.ProjectCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ProjectCmb.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "کد"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "عنوان پروژه")})
        Me.ProjectCmb.Properties.DisplayMember = "Title"
        Me.ProjectCmb.Properties.NullText = "پروژه را انتخاب کنید"
        Me.ProjectCmb.Properties.ShowFooter = False
        Me.ProjectCmb.Properties.ValueMember = "ID"
        Me.ProjectCmb.Size = New System.Drawing.Size(415, 36)
        Me.ProjectCmb.StyleController = Me.MainLayout
        Me.ProjectCmb.TabIndex = 66
        '
        'EndDateBox
        '
        Me.EndDateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.EndDateBox.Editable = True
        Me.EndDateBox.EditValue = "1393/05/06"
        Me.EndDateBox.Location = New System.Drawing.Point(632, 12)
        Me.EndDateBox.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.EndDateBox.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.EndDateBox.Name = "EndDateBox"
        Me.EndDateBox.ShamsiDate = "1393/05/06"
        Me.EndDateBox.Size = New System.Drawing.Size(192, 36)
        Me.EndDateBox.TabIndex = 27
        '
        'StartDateBox
        '
        Me.StartDateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.StartDateBox.Editable = True
        Me.StartDateBox.EditValue = "1393/05/06"
        Me.StartDateBox.Location = New System.Drawing.Point(852, 12)
        Me.StartDateBox.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.StartDateBox.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.StartDateBox.Name = "StartDateBox"
        Me.StartDateBox.ShamsiDate = "1393/05/06"
        Me.StartDateBox.Size = New System.Drawing.Size(201, 36)
        Me.StartDateBox.TabIndex = 26
        '
        'Level3LayoutManagerCTRL
        '
        Me.Level3LayoutManagerCTRL.BackColor = System.Drawing.Color.Transparent
        Me.Level3LayoutManagerCTRL.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Level3LayoutManagerCTRL.GL = Nothing
        Me.Level3LayoutManagerCTRL.GridControl = Me.Level3Grid
        Me.Level3LayoutManagerCTRL.GridInfoObject = Nothing
        Me.Level3LayoutManagerCTRL.GridLayoutMenu = Nothing
        Me.Level3LayoutManagerCTRL.GridMenuEnable = True
        Me.Level3LayoutManagerCTRL.GridMenuVisible = False
        Me.Level3LayoutManagerCTRL.GridView = Me.Level3View
        Me.Level3LayoutManagerCTRL.Location = New System.Drawing.Point(26, 108)
        Me.Level3LayoutManagerCTRL.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Level3LayoutManagerCTRL.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.Level3LayoutManagerCTRL.Name = "Level3LayoutManagerCTRL"
        Me.Level3LayoutManagerCTRL.NoAutoRowNo = False
        Me.Level3LayoutManagerCTRL.PrintMenu = Nothing
        Me.Level3LayoutManagerCTRL.PrintMenuVisible = False
        Me.Level3LayoutManagerCTRL.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.Level3LayoutManagerCTRL.RefreshMenuVisible = False
        Me.Level3LayoutManagerCTRL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Level3LayoutManagerCTRL.RP = Nothing
        Me.Level3LayoutManagerCTRL.SearchMenuVisible = False
        Me.Level3LayoutManagerCTRL.Size = New System.Drawing.Size(1098, 35)
        Me.Level3LayoutManagerCTRL.TabIndex = 73
        '
        'Level3Grid
        '
        Me.Level3Grid.Location = New System.Drawing.Point(26, 147)
        Me.Level3Grid.MainView = Me.Level3View
        Me.Level3Grid.Name = "Level3Grid"
        Me.Level3Grid.Size = New System.Drawing.Size(1098, 339)
        Me.Level3Grid.TabIndex = 70
        Me.Level3Grid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.Level3View})
        '
        'Level3View
        '
        Me.Level3View.GridControl = Me.Level3Grid
        Me.Level3View.Name = "Level3View"
        '
        'Level1LayoutManagerCTRL
        '
        Me.Level1LayoutManagerCTRL.BackColor = System.Drawing.Color.Transparent
        Me.Level1LayoutManagerCTRL.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Level1LayoutManagerCTRL.GL = Nothing
        Me.Level1LayoutManagerCTRL.GridControl = Me.Level1Grid
        Me.Level1LayoutManagerCTRL.GridInfoObject = Nothing
        Me.Level1LayoutManagerCTRL.GridLayoutMenu = Nothing
        Me.Level1LayoutManagerCTRL.GridMenuEnable = True
        Me.Level1LayoutManagerCTRL.GridMenuVisible = False
        Me.Level1LayoutManagerCTRL.GridView = Me.Level1View
        Me.Level1LayoutManagerCTRL.Location = New System.Drawing.Point(26, 108)
        Me.Level1LayoutManagerCTRL.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Level1LayoutManagerCTRL.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.Level1LayoutManagerCTRL.Name = "Level1LayoutManagerCTRL"
        Me.Level1LayoutManagerCTRL.NoAutoRowNo = False
        Me.Level1LayoutManagerCTRL.PrintMenu = Nothing
        Me.Level1LayoutManagerCTRL.PrintMenuVisible = False
        Me.Level1LayoutManagerCTRL.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.Level1LayoutManagerCTRL.RefreshMenuVisible = False
        Me.Level1LayoutManagerCTRL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Level1LayoutManagerCTRL.RP = Nothing
        Me.Level1LayoutManagerCTRL.SearchMenuVisible = False
        Me.Level1LayoutManagerCTRL.Size = New System.Drawing.Size(1098, 33)
        Me.Level1LayoutManagerCTRL.TabIndex = 75
        '
        'Level1Grid
        '
        Me.Level1Grid.Location = New System.Drawing.Point(26, 145)
        Me.Level1Grid.MainView = Me.Level1View
        Me.Level1Grid.Name = "Level1Grid"
        Me.Level1Grid.Size = New System.Drawing.Size(1098, 341)
        Me.Level1Grid.TabIndex = 69
        Me.Level1Grid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.Level1View})
        '
        'Level1View
        '
        Me.Level1View.GridControl = Me.Level1Grid
        Me.Level1View.Name = "Level1View"
        '
        'Level2LayoutManagerCTRL
        '
        Me.Level2LayoutManagerCTRL.BackColor = System.Drawing.Color.Transparent
        Me.Level2LayoutManagerCTRL.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Level2LayoutManagerCTRL.GL = Nothing
        Me.Level2LayoutManagerCTRL.GridControl = Me.Level2Grid
        Me.Level2LayoutManagerCTRL.GridInfoObject = Nothing
        Me.Level2LayoutManagerCTRL.GridLayoutMenu = Nothing
        Me.Level2LayoutManagerCTRL.GridMenuEnable = True
        Me.Level2LayoutManagerCTRL.GridMenuVisible = False
        Me.Level2LayoutManagerCTRL.GridView = Me.Level2View
        Me.Level2LayoutManagerCTRL.Location = New System.Drawing.Point(26, 108)
        Me.Level2LayoutManagerCTRL.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Level2LayoutManagerCTRL.MenuArrangeMode = GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.Level2LayoutManagerCTRL.Name = "Level2LayoutManagerCTRL"
        Me.Level2LayoutManagerCTRL.NoAutoRowNo = False
        Me.Level2LayoutManagerCTRL.PrintMenu = Nothing
        Me.Level2LayoutManagerCTRL.PrintMenuVisible = False
        Me.Level2LayoutManagerCTRL.PrintMode = GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.Level2LayoutManagerCTRL.RefreshMenuVisible = False
        Me.Level2LayoutManagerCTRL.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Level2LayoutManagerCTRL.RP = Nothing
        Me.Level2LayoutManagerCTRL.SearchMenuVisible = False
        Me.Level2LayoutManagerCTRL.Size = New System.Drawing.Size(1098, 30)
        Me.Level2LayoutManagerCTRL.TabIndex = 74
        '
        'Level2Grid
        '
        Me.Level2Grid.Location = New System.Drawing.Point(26, 142)
        Me.Level2Grid.MainView = Me.Level2View
        Me.Level2Grid.Name = "Level2Grid"
        Me.Level2Grid.Size = New System.Drawing.Size(1098, 344)
        Me.Level2Grid.TabIndex = 71
        Me.Level2Grid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.Level2View})
        '
        'Level2View
        '
        Me.Level2View.GridControl = Me.Level2Grid
        Me.Level2View.Name = "Level2View"
        '
        'MainTreeList
        '
        Me.MainTreeList.Bands.AddRange(New DevExpress.XtraTreeList.Columns.TreeListBand() {Me.treeListBand5, Me.treeListBand4, Me.treeListBand3, Me.treeListBand2, Me.treeListBand1})
        Me.MainTreeList.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.colAccountName, Me.colFirsDebtor, Me.colFirstCreditor, Me.colBeforDebtor, Me.colBeforCreditor, Me.colTurnoverDebtor, Me.colTurnoverCreditor, Me.colBalanceDebtor, Me.colBalanceCreditor, Me.colType})
        Me.MainTreeList.Cursor = System.Windows.Forms.Cursors.Default
        TreeListFormatRule1.Column = Me.colType
        TreeListFormatRule1.ColumnApplyTo = Me.colAccountName
        TreeListFormatRule1.Name = "Format0"
        FormatConditionRuleValue1.Appearance.ForeColor = System.Drawing.Color.ForestGreen
        FormatConditionRuleValue1.Appearance.Options.UseForeColor = True
        FormatConditionRuleValue1.Condition = DevExpress.XtraEditors.FormatCondition.Equal
        FormatConditionRuleValue1.Value1 = "1"
        TreeListFormatRule1.Rule = FormatConditionRuleValue1
        TreeListFormatRule2.Column = Me.colType
        TreeListFormatRule2.ColumnApplyTo = Me.colAccountName
        TreeListFormatRule2.Name = "Format1"
        FormatConditionRuleValue2.Appearance.ForeColor = System.Drawing.Color.IndianRed
        FormatConditionRuleValue2.Appearance.Options.UseForeColor = True
        FormatConditionRuleValue2.Condition = DevExpress.XtraEditors.FormatCondition.Equal
        FormatConditionRuleValue2.Value1 = "2"
        TreeListFormatRule2.Rule = FormatConditionRuleValue2
        TreeListFormatRule3.Column = Me.colType
        TreeListFormatRule3.ColumnApplyTo = Me.colAccountName
        TreeListFormatRule3.Name = "Format2"
        FormatConditionRuleValue3.Appearance.ForeColor = System.Drawing.Color.RoyalBlue
        FormatConditionRuleValue3.Appearance.Options.UseForeColor = True
        FormatConditionRuleValue3.Condition = DevExpress.XtraEditors.FormatCondition.Equal
        FormatConditionRuleValue3.Value1 = "3"
        TreeListFormatRule3.Rule = FormatConditionRuleValue3
        Me.MainTreeList.FormatRules.Add(TreeListFormatRule1)
        Me.MainTreeList.FormatRules.Add(TreeListFormatRule2)
        Me.MainTreeList.FormatRules.Add(TreeListFormatRule3)
        Me.MainTreeList.KeyFieldName = "AccountId"
        Me.MainTreeList.Location = New System.Drawing.Point(26, 108)
        Me.MainTreeList.MinWidth = 23
        Me.MainTreeList.Name = "MainTreeList"
        Me.MainTreeList.OptionsBehavior.PopulateServiceColumns = True
        Me.MainTreeList.OptionsFilter.AllowAutoFilterConditionChange = DevExpress.Utils.DefaultBoolean.[True]
        Me.MainTreeList.OptionsMenu.ShowConditionalFormattingItem = True
        Me.MainTreeList.OptionsView.ShowSummaryFooter = True
        Me.MainTreeList.ParentFieldName = "ParentAccountRef"
        Me.MainTreeList.Size = New System.Drawing.Size(1098, 378)
        Me.MainTreeList.TabIndex = 30
        Me.MainTreeList.TreeLevelWidth = 21
        '
        'treeListBand5
        '
        Me.treeListBand5.Columns.Add(Me.colAccountName)
        Me.treeListBand5.MinWidth = 26
        Me.treeListBand5.Name = "treeListBand5"
        Me.treeListBand5.Width = 152
        '
        'treeListBand4
        '
        Me.treeListBand4.Caption = "تراز افتتاحیه"
        Me.treeListBand4.Columns.Add(Me.colFirsDebtor)
        Me.treeListBand4.Columns.Add(Me.colFirstCreditor)
        Me.treeListBand4.MinWidth = 26
        Me.treeListBand4.Name = "treeListBand4"
        Me.treeListBand4.Width = 199
        '
        'colFirsDebtor
        '
        Me.colFirsDebtor.AppearanceCell.ForeColor = System.Drawing.Color.IndianRed
        Me.colFirsDebtor.AppearanceCell.Options.UseForeColor = True
        Me.colFirsDebtor.Caption = "بدهکار"
        Me.colFirsDebtor.FieldName = "FirsDebtor"
        Me.colFirsDebtor.Format.FormatString = "c"
        Me.colFirsDebtor.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colFirsDebtor.MinWidth = 23
        Me.colFirsDebtor.Name = "colFirsDebtor"
        Me.colFirsDebtor.SortOrder = System.Windows.Forms.SortOrder.Ascending
        Me.colFirsDebtor.SummaryFooter = DevExpress.XtraTreeList.SummaryItemType.Sum
        Me.colFirsDebtor.SummaryFooterStrFormat = "{0:C}"
        Me.colFirsDebtor.Visible = True
        Me.colFirsDebtor.VisibleIndex = 1
        Me.colFirsDebtor.Width = 99
        '
        'colFirstCreditor
        '
        Me.colFirstCreditor.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.colFirstCreditor.AppearanceCell.Options.UseForeColor = True
        Me.colFirstCreditor.Caption = "بستانکار"
        Me.colFirstCreditor.FieldName = "FirstCreditor"
        Me.colFirstCreditor.Format.FormatString = "c"
        Me.colFirstCreditor.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colFirstCreditor.MinWidth = 23
        Me.colFirstCreditor.Name = "colFirstCreditor"
        Me.colFirstCreditor.SummaryFooter = DevExpress.XtraTreeList.SummaryItemType.Sum
        Me.colFirstCreditor.SummaryFooterStrFormat = "{0:C}"
        Me.colFirstCreditor.Visible = True
        Me.colFirstCreditor.VisibleIndex = 2
        Me.colFirstCreditor.Width = 98
        '
        'treeListBand3
        '
        Me.treeListBand3.Caption = "مانده از قبل"
        Me.treeListBand3.Columns.Add(Me.colBeforDebtor)
        Me.treeListBand3.Columns.Add(Me.colBeforCreditor)
        Me.treeListBand3.MinWidth = 26
        Me.treeListBand3.Name = "treeListBand3"
        Me.treeListBand3.Width = 232
        '
        'colBeforDebtor
        '
        Me.colBeforDebtor.AppearanceCell.ForeColor = System.Drawing.Color.IndianRed
        Me.colBeforDebtor.AppearanceCell.Options.UseForeColor = True
        Me.colBeforDebtor.Caption = "بدهکار"
        Me.colBeforDebtor.FieldName = "BeforDebtor"
        Me.colBeforDebtor.Format.FormatString = "c"
        Me.colBeforDebtor.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colBeforDebtor.MinWidth = 23
        Me.colBeforDebtor.Name = "colBeforDebtor"
        Me.colBeforDebtor.SummaryFooter = DevExpress.XtraTreeList.SummaryItemType.Sum
        Me.colBeforDebtor.SummaryFooterStrFormat = "{0:C}"
        Me.colBeforDebtor.Visible = True
        Me.colBeforDebtor.VisibleIndex = 3
        Me.colBeforDebtor.Width = 115
        '
        'colBeforCreditor
        '
        Me.colBeforCreditor.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.colBeforCreditor.AppearanceCell.Options.UseForeColor = True
        Me.colBeforCreditor.Caption = "بستانکار"
        Me.colBeforCreditor.FieldName = "BeforCreditor"
        Me.colBeforCreditor.Format.FormatString = "c"
        Me.colBeforCreditor.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colBeforCreditor.MinWidth = 23
        Me.colBeforCreditor.Name = "colBeforCreditor"
        Me.colBeforCreditor.SummaryFooter = DevExpress.XtraTreeList.SummaryItemType.Sum
        Me.colBeforCreditor.SummaryFooterStrFormat = "{0:C}"
        Me.colBeforCreditor.Visible = True
        Me.colBeforCreditor.VisibleIndex = 4
        Me.colBeforCreditor.Width = 115
        '
        'treeListBand2
        '
        Me.treeListBand2.Caption = "گردش حساب"
        Me.treeListBand2.Columns.Add(Me.colTurnoverDebtor)
        Me.treeListBand2.Columns.Add(Me.colTurnoverCreditor)
        Me.treeListBand2.MinWidth = 26
        Me.treeListBand2.Name = "treeListBand2"
        Me.treeListBand2.Width = 232
        '
        'colTurnoverDebtor
        '
        Me.colTurnoverDebtor.AppearanceCell.ForeColor = System.Drawing.Color.IndianRed
        Me.colTurnoverDebtor.AppearanceCell.Options.UseForeColor = True
        Me.colTurnoverDebtor.Caption = "بدهکار"
        Me.colTurnoverDebtor.FieldName = "TurnoverDebtor"
        Me.colTurnoverDebtor.Format.FormatString = "c"
        Me.colTurnoverDebtor.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTurnoverDebtor.MinWidth = 23
        Me.colTurnoverDebtor.Name = "colTurnoverDebtor"
        Me.colTurnoverDebtor.SummaryFooter = DevExpress.XtraTreeList.SummaryItemType.Sum
        Me.colTurnoverDebtor.SummaryFooterStrFormat = "{0:C}"
        Me.colTurnoverDebtor.Visible = True
        Me.colTurnoverDebtor.VisibleIndex = 5
        Me.colTurnoverDebtor.Width = 115
        '
        'colTurnoverCreditor
        '
        Me.colTurnoverCreditor.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.colTurnoverCreditor.AppearanceCell.Options.UseForeColor = True
        Me.colTurnoverCreditor.Caption = "بستانکار"
        Me.colTurnoverCreditor.FieldName = "TurnoverCreditor"
        Me.colTurnoverCreditor.Format.FormatString = "c"
        Me.colTurnoverCreditor.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colTurnoverCreditor.MinWidth = 23
        Me.colTurnoverCreditor.Name = "colTurnoverCreditor"
        Me.colTurnoverCreditor.RowFooterSummary = DevExpress.XtraTreeList.SummaryItemType.Sum
        Me.colTurnoverCreditor.SummaryFooter = DevExpress.XtraTreeList.SummaryItemType.Sum
        Me.colTurnoverCreditor.SummaryFooterStrFormat = "{0:C}"
        Me.colTurnoverCreditor.Visible = True
        Me.colTurnoverCreditor.VisibleIndex = 6
        Me.colTurnoverCreditor.Width = 115
        '
        'treeListBand1
        '
        Me.treeListBand1.Caption = "تراز"
        Me.treeListBand1.Columns.Add(Me.colBalanceDebtor)
        Me.treeListBand1.Columns.Add(Me.colBalanceCreditor)
        Me.treeListBand1.MinWidth = 26
        Me.treeListBand1.Name = "treeListBand1"
        Me.treeListBand1.Width = 232
        '
        'colBalanceDebtor
        '
        Me.colBalanceDebtor.AppearanceCell.ForeColor = System.Drawing.Color.IndianRed
        Me.colBalanceDebtor.AppearanceCell.Options.UseForeColor = True
        Me.colBalanceDebtor.Caption = "بدهکار"
        Me.colBalanceDebtor.FieldName = "BalanceDebtor"
        Me.colBalanceDebtor.Format.FormatString = "c"
        Me.colBalanceDebtor.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colBalanceDebtor.MinWidth = 23
        Me.colBalanceDebtor.Name = "colBalanceDebtor"
        Me.colBalanceDebtor.RowFooterSummary = DevExpress.XtraTreeList.SummaryItemType.Sum
        Me.colBalanceDebtor.SummaryFooter = DevExpress.XtraTreeList.SummaryItemType.Sum
        Me.colBalanceDebtor.SummaryFooterStrFormat = "{0:C}"
        Me.colBalanceDebtor.Visible = True
        Me.colBalanceDebtor.VisibleIndex = 7
        Me.colBalanceDebtor.Width = 115
        '
        'colBalanceCreditor
        '
        Me.colBalanceCreditor.AppearanceCell.ForeColor = System.Drawing.Color.ForestGreen
        Me.colBalanceCreditor.AppearanceCell.Options.UseForeColor = True
        Me.colBalanceCreditor.Caption = "بستانکار"
        Me.colBalanceCreditor.FieldName = "BalanceCreditor"
        Me.colBalanceCreditor.Format.FormatString = "c"
        Me.colBalanceCreditor.Format.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colBalanceCreditor.MinWidth = 23
        Me.colBalanceCreditor.Name = "colBalanceCreditor"
        Me.colBalanceCreditor.RowFooterSummary = DevExpress.XtraTreeList.SummaryItemType.Sum
        Me.colBalanceCreditor.SummaryFooter = DevExpress.XtraTreeList.SummaryItemType.Sum
        Me.colBalanceCreditor.SummaryFooterStrFormat = "{0:C}"
        Me.colBalanceCreditor.Visible = True
        Me.colBalanceCreditor.VisibleIndex = 8
        Me.colBalanceCreditor.Width = 115
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.GridLayoutManagerCTRL1
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(962, 37)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(57, 20)
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.StartDateLay, Me.EndDateLay, Me.SplitterItem1, Me.ProjectLay, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.TabbedControlGroup1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1150, 510)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'StartDateLay
        '
        Me.StartDateLay.Control = Me.StartDateBox
        Me.StartDateLay.Location = New System.Drawing.Point(839, 0)
        Me.StartDateLay.Name = "StartDateLay"
        Me.StartDateLay.Size = New System.Drawing.Size(239, 40)
        Me.StartDateLay.Text = "شروع"
        Me.StartDateLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.StartDateLay.TextSize = New System.Drawing.Size(29, 17)
        Me.StartDateLay.TextToControlDistance = 5
        '
        'EndDateLay
        '
        Me.EndDateLay.Control = Me.EndDateBox
        Me.EndDateLay.Location = New System.Drawing.Point(619, 0)
        Me.EndDateLay.Name = "EndDateLay"
        Me.EndDateLay.Size = New System.Drawing.Size(220, 40)
        Me.EndDateLay.Text = "پایان"
        Me.EndDateLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.EndDateLay.TextSize = New System.Drawing.Size(19, 17)
        Me.EndDateLay.TextToControlDistance = 5
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(0, 40)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(1128, 15)
        '
        'ProjectLay
        '
        Me.ProjectLay.Control = Me.ProjectCmb
        Me.ProjectLay.Location = New System.Drawing.Point(170, 0)
        Me.ProjectLay.Name = "ProjectLay"
        Me.ProjectLay.Size = New System.Drawing.Size(449, 40)
        Me.ProjectLay.Text = "پروژه"
        Me.ProjectLay.TextSize = New System.Drawing.Size(27, 17)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.SimpleButton1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(170, 40)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnPrint
        Me.LayoutControlItem2.Location = New System.Drawing.Point(1078, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(50, 40)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 55)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.Level1Tab
        Me.TabbedControlGroup1.SelectedTabPageIndex = 1
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(1128, 435)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.Level1Tab, Me.Level2Tab, Me.Level3Tab})
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(1102, 382)
        Me.LayoutControlGroup2.Text = "درخت حساب"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.MainTreeList
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(1102, 382)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'Level1Tab
        '
        Me.Level1Tab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem10})
        Me.Level1Tab.Location = New System.Drawing.Point(0, 0)
        Me.Level1Tab.Name = "Level1Tab"
        Me.Level1Tab.Size = New System.Drawing.Size(1102, 382)
        Me.Level1Tab.Text = "گروه"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.Level1Grid
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 37)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(1102, 345)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.Level1LayoutManagerCTRL
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(1102, 37)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'Level2Tab
        '
        Me.Level2Tab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6, Me.LayoutControlItem9})
        Me.Level2Tab.Location = New System.Drawing.Point(0, 0)
        Me.Level2Tab.Name = "Level2Tab"
        Me.Level2Tab.Size = New System.Drawing.Size(1102, 382)
        Me.Level2Tab.Text = "کل"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.Level2Grid
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 34)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(1102, 348)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.Level2LayoutManagerCTRL
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(1102, 34)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'Level3Tab
        '
        Me.Level3Tab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem8})
        Me.Level3Tab.Location = New System.Drawing.Point(0, 0)
        Me.Level3Tab.Name = "Level3Tab"
        Me.Level3Tab.Size = New System.Drawing.Size(1102, 382)
        Me.Level3Tab.Text = "معین"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.Level3Grid
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 39)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(1102, 343)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.Level3LayoutManagerCTRL
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(1102, 39)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'TrialBalanceFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1150, 510)
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "TrialBalanceFrm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.Text = "تراز آزمایشی"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Level3Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Level3View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Level1Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Level1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Level2Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Level2View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainTreeList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EndDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Level1Tab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Level2Tab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Level3Tab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EndDateBox As PelvaVel.DateBoxPro
    Friend WithEvents StartDateBox As PelvaVel.DateBoxPro
    Friend WithEvents StartDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EndDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents MainTreeList As DevExpress.XtraTreeList.TreeList
    Friend WithEvents colAccountName As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colFirstCreditor As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colFirsDebtor As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colBeforCreditor As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colBeforDebtor As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colTurnoverCreditor As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colTurnoverDebtor As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colBalanceCreditor As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents colBalanceDebtor As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents ProjectCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ProjectLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colType As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents treeListBand5 As DevExpress.XtraTreeList.Columns.TreeListBand
    Friend WithEvents treeListBand4 As DevExpress.XtraTreeList.Columns.TreeListBand
    Friend WithEvents treeListBand3 As DevExpress.XtraTreeList.Columns.TreeListBand
    Friend WithEvents treeListBand2 As DevExpress.XtraTreeList.Columns.TreeListBand
    Friend WithEvents treeListBand1 As DevExpress.XtraTreeList.Columns.TreeListBand
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Level1Grid As DevExpress.XtraGrid.GridControl
    Friend WithEvents Level1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents Level1Tab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Level2Tab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents Level3Tab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents Level2Grid As DevExpress.XtraGrid.GridControl
    Friend WithEvents Level2View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Level3Grid As DevExpress.XtraGrid.GridControl
    Friend WithEvents Level3View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Level1LayoutManagerCTRL As GridLayoutManagerCTRL
    Friend WithEvents Level2LayoutManagerCTRL As GridLayoutManagerCTRL
    Friend WithEvents Level3LayoutManagerCTRL As GridLayoutManagerCTRL
    Friend WithEvents GridLayoutManagerCTRL1 As GridLayoutManagerCTRL
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
End Class
