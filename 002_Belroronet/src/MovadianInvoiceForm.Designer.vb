<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MovadianInvoiceForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridLevelNode1 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim GridLevelNode2 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode3 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MovadianInvoiceForm))
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As New DevExpress.Utils.ToolTipTitleItem()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip2 As New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As New DevExpress.Utils.ToolTipTitleItem()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip3 As New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem3 As New DevExpress.Utils.ToolTipTitleItem()
        Dim GridLevelNode4 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim GridLevelNode5 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.SettlementCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.TaxSettingCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.IssueCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.PatternCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.TypeCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.EndDateBox = New PelvaVel.DateBoxPro()
        Me.StartDateBox = New PelvaVel.DateBoxPro()
        Me.InqueryBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.WaitingConfirmedGLM = New Belroro.net.GridLayoutManagerCTRL()
        Me.WaitingConfirmGrid = New DevExpress.XtraGrid.GridControl()
        Me.WaitingConfirmGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.WaitingViewBtn = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.PreapearBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.MainGridLayoutManager = New Belroro.net.GridLayoutManagerCTRL()
        Me.MainGrid = New DevExpress.XtraGrid.GridControl()
        Me.MainGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ErrorBtn = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.SettlementCmbEditor = New Belroro.net.RepositoryComboBox()
        Me.SendInvoiceBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.NotSendGLM = New Belroro.net.GridLayoutManagerCTRL()
        Me.NotSendGrid = New DevExpress.XtraGrid.GridControl()
        Me.NotSendGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ViewButton = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.ReSendBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.HasErrorGLM = New Belroro.net.GridLayoutManagerCTRL()
        Me.HasErrorGrid = New DevExpress.XtraGrid.GridControl()
        Me.HasErrorGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.View = New DevExpress.XtraEditors.Repository.RepositoryItemHypertextLabel()
        Me.ConfirmedGLM = New Belroro.net.GridLayoutManagerCTRL()
        Me.ConfirmedGrid = New DevExpress.XtraGrid.GridControl()
        Me.ConfirmedGridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.MainTabbedGroup = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.NotSendTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InvoiceListTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.WaitingConfirmTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.HasErrorTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ConfirmedTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StartDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EndDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TypeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PatternLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.IssueLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TaxSettingLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SettlementLay = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.SettlementCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TaxSettingCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IssueCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PatternCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WaitingConfirmGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WaitingConfirmGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WaitingViewBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorBtn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SettlementCmbEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotSendGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotSendGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ViewButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HasErrorGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HasErrorGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConfirmedGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConfirmedGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainTabbedGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NotSendTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceListTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WaitingConfirmTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HasErrorTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConfirmedTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StartDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PatternLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IssueLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TaxSettingLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SettlementLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.SettlementCmb)
        Me.MainLayout.Controls.Add(Me.TaxSettingCmb)
        Me.MainLayout.Controls.Add(Me.IssueCmb)
        Me.MainLayout.Controls.Add(Me.PatternCmb)
        Me.MainLayout.Controls.Add(Me.TypeCMB)
        Me.MainLayout.Controls.Add(Me.EndDateBox)
        Me.MainLayout.Controls.Add(Me.StartDateBox)
        Me.MainLayout.Controls.Add(Me.SendInvoiceBtn)
        Me.MainLayout.Controls.Add(Me.NotSendGLM)
        Me.MainLayout.Controls.Add(Me.NotSendGrid)
        Me.MainLayout.Controls.Add(Me.InqueryBtn)
        Me.MainLayout.Controls.Add(Me.WaitingConfirmedGLM)
        Me.MainLayout.Controls.Add(Me.WaitingConfirmGrid)
        Me.MainLayout.Controls.Add(Me.PreapearBtn)
        Me.MainLayout.Controls.Add(Me.MainGridLayoutManager)
        Me.MainLayout.Controls.Add(Me.MainGrid)
        Me.MainLayout.Controls.Add(Me.ReSendBtn)
        Me.MainLayout.Controls.Add(Me.HasErrorGLM)
        Me.MainLayout.Controls.Add(Me.HasErrorGrid)
        Me.MainLayout.Controls.Add(Me.ConfirmedGLM)
        Me.MainLayout.Controls.Add(Me.ConfirmedGrid)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(1611, 561)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'SettlementCmb
        '
        Me.SettlementCmb.Location = New System.Drawing.Point(256, 12)
        Me.SettlementCmb.Name = "SettlementCmb"
        Me.SettlementCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SettlementCmb.Properties.DisplayMember = "SettlementTitle"
        Me.SettlementCmb.Properties.KeyMember = "Id"
        Me.SettlementCmb.Properties.NullText = "نحوه تسویه"
        Me.SettlementCmb.Properties.ShowFooter = False
        Me.SettlementCmb.Properties.ShowHeader = False
        Me.SettlementCmb.Properties.ValueMember = "Id"
        Me.SettlementCmb.Size = New System.Drawing.Size(171, 22)
        Me.SettlementCmb.StyleController = Me.MainLayout
        Me.SettlementCmb.TabIndex = 28
        '
        'TaxSettingCmb
        '
        Me.TaxSettingCmb.Enabled = False
        Me.TaxSettingCmb.Location = New System.Drawing.Point(12, 12)
        Me.TaxSettingCmb.Name = "TaxSettingCmb"
        Me.TaxSettingCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TaxSettingCmb.Properties.DisplayMember = "Title"
        Me.TaxSettingCmb.Properties.NullText = "شناسه یکتا"
        Me.TaxSettingCmb.Properties.ShowFooter = False
        Me.TaxSettingCmb.Properties.ShowHeader = False
        Me.TaxSettingCmb.Properties.ValueMember = "Id"
        Me.TaxSettingCmb.Size = New System.Drawing.Size(187, 22)
        Me.TaxSettingCmb.StyleController = Me.MainLayout
        Me.TaxSettingCmb.TabIndex = 24
        '
        'IssueCmb
        '
        Me.IssueCmb.Location = New System.Drawing.Point(484, 12)
        Me.IssueCmb.Name = "IssueCmb"
        Me.IssueCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.IssueCmb.Properties.DisplayMember = "IssueTitle"
        Me.IssueCmb.Properties.NullText = "موضوع صورتحساب"
        Me.IssueCmb.Properties.ShowFooter = False
        Me.IssueCmb.Properties.ShowHeader = False
        Me.IssueCmb.Properties.ValueMember = "Id"
        Me.IssueCmb.Size = New System.Drawing.Size(174, 22)
        Me.IssueCmb.StyleController = Me.MainLayout
        Me.IssueCmb.TabIndex = 22
        '
        'PatternCmb
        '
        Me.PatternCmb.Enabled = False
        Me.PatternCmb.Location = New System.Drawing.Point(765, 12)
        Me.PatternCmb.Name = "PatternCmb"
        Me.PatternCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PatternCmb.Properties.DisplayMember = "PatternTitle"
        Me.PatternCmb.Properties.NullText = "الگوی صورتحساب"
        Me.PatternCmb.Properties.ShowFooter = False
        Me.PatternCmb.Properties.ShowHeader = False
        Me.PatternCmb.Properties.ValueMember = "Id"
        Me.PatternCmb.Size = New System.Drawing.Size(183, 22)
        Me.PatternCmb.StyleController = Me.MainLayout
        Me.PatternCmb.TabIndex = 21
        '
        'TypeCMB
        '
        Me.TypeCMB.Location = New System.Drawing.Point(1045, 12)
        Me.TypeCMB.Name = "TypeCMB"
        Me.TypeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TypeCMB.Properties.DisplayMember = "TypeTitle"
        Me.TypeCMB.Properties.NullText = "نوع صورتحساب"
        Me.TypeCMB.Properties.ShowFooter = False
        Me.TypeCMB.Properties.ShowHeader = False
        Me.TypeCMB.Properties.ValueMember = "Id"
        Me.TypeCMB.Size = New System.Drawing.Size(171, 22)
        Me.TypeCMB.StyleController = Me.MainLayout
        Me.TypeCMB.TabIndex = 20
        '
        'EndDateBox
        '
        Me.EndDateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.ShamsiDate
        Me.EndDateBox.Editable = True
        Me.EndDateBox.EditValue = "1393/05/06"
        Me.EndDateBox.Location = New System.Drawing.Point(1303, 12)
        Me.EndDateBox.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.EndDateBox.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.EndDateBox.Name = "EndDateBox"
        Me.EndDateBox.ShamsiDate = "1393/05/06"
        Me.EndDateBox.Size = New System.Drawing.Size(126, 22)
        Me.EndDateBox.TabIndex = 19
        '
        'StartDateBox
        '
        Me.StartDateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.ShamsiDate
        Me.StartDateBox.Editable = True
        Me.StartDateBox.EditValue = "1393/05/06"
        Me.StartDateBox.Location = New System.Drawing.Point(1457, 12)
        Me.StartDateBox.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.StartDateBox.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.StartDateBox.Name = "StartDateBox"
        Me.StartDateBox.ShamsiDate = "1393/05/06"
        Me.StartDateBox.Size = New System.Drawing.Size(108, 22)
        Me.StartDateBox.TabIndex = 18
        '
        'InqueryBtn
        '
        Me.InqueryBtn.Location = New System.Drawing.Point(24, 79)
        Me.InqueryBtn.Name = "InqueryBtn"
        Me.InqueryBtn.Size = New System.Drawing.Size(240, 27)
        Me.InqueryBtn.StyleController = Me.MainLayout
        Me.InqueryBtn.TabIndex = 26
        Me.InqueryBtn.Text = "استعلام فاکتورها"
        '
        'WaitingConfirmedGLM
        '
        Me.WaitingConfirmedGLM.BackColor = System.Drawing.Color.Transparent
        Me.WaitingConfirmedGLM.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.WaitingConfirmedGLM.GL = Nothing
        Me.WaitingConfirmedGLM.GridControl = Me.WaitingConfirmGrid
        Me.WaitingConfirmedGLM.GridInfoObject = Nothing
        Me.WaitingConfirmedGLM.GridLayoutMenu = Nothing
        Me.WaitingConfirmedGLM.GridMenuEnable = True
        Me.WaitingConfirmedGLM.GridMenuVisible = False
        Me.WaitingConfirmedGLM.GridView = Me.WaitingConfirmGridView
        Me.WaitingConfirmedGLM.HelpMenuVisible = False
        Me.WaitingConfirmedGLM.Location = New System.Drawing.Point(268, 79)
        Me.WaitingConfirmedGLM.Margin = New System.Windows.Forms.Padding(4)
        Me.WaitingConfirmedGLM.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.WaitingConfirmedGLM.Name = "WaitingConfirmedGLM"
        Me.WaitingConfirmedGLM.NoAutoRowNo = True
        Me.WaitingConfirmedGLM.PrintMenu = Nothing
        Me.WaitingConfirmedGLM.PrintMenuVisible = False
        Me.WaitingConfirmedGLM.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.WaitingConfirmedGLM.RefreshMenuVisible = False
        Me.WaitingConfirmedGLM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.WaitingConfirmedGLM.RP = Nothing
        Me.WaitingConfirmedGLM.SearchMenuVisible = False
        Me.WaitingConfirmedGLM.Size = New System.Drawing.Size(1319, 27)
        Me.WaitingConfirmedGLM.TabIndex = 15
        '
        'WaitingConfirmGrid
        '
        Me.WaitingConfirmGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GridLevelNode1.RelationName = "Level1"
        Me.WaitingConfirmGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode1})
        Me.WaitingConfirmGrid.Location = New System.Drawing.Point(24, 110)
        Me.WaitingConfirmGrid.MainView = Me.WaitingConfirmGridView
        Me.WaitingConfirmGrid.Name = "WaitingConfirmGrid"
        Me.WaitingConfirmGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.WaitingViewBtn})
        Me.WaitingConfirmGrid.Size = New System.Drawing.Size(1563, 427)
        Me.WaitingConfirmGrid.TabIndex = 11
        Me.WaitingConfirmGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.WaitingConfirmGridView})
        '
        'WaitingConfirmGridView
        '
        Me.WaitingConfirmGridView.GridControl = Me.WaitingConfirmGrid
        Me.WaitingConfirmGridView.Name = "WaitingConfirmGridView"
        Me.WaitingConfirmGridView.OptionsFilter.UseNewCustomFilterDialog = True
        Me.WaitingConfirmGridView.OptionsSelection.MultiSelect = True
        '
        'WaitingViewBtn
        '
        Me.WaitingViewBtn.AutoHeight = False
        EditorButtonImageOptions4.Image = CType(resources.GetObject("EditorButtonImageOptions4.Image"), System.Drawing.Image)
        Me.WaitingViewBtn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.WaitingViewBtn.Name = "WaitingViewBtn"
        '
        'PreapearBtn
        '
        Me.PreapearBtn.Location = New System.Drawing.Point(24, 79)
        Me.PreapearBtn.Name = "PreapearBtn"
        Me.PreapearBtn.Size = New System.Drawing.Size(203, 27)
        Me.PreapearBtn.StyleController = Me.MainLayout
        Me.PreapearBtn.TabIndex = 23
        Me.PreapearBtn.Text = "آماده سازی جهت ارسال"
        '
        'MainGridLayoutManager
        '
        Me.MainGridLayoutManager.BackColor = System.Drawing.Color.Transparent
        Me.MainGridLayoutManager.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.MainGridLayoutManager.GL = Nothing
        Me.MainGridLayoutManager.GridControl = Me.MainGrid
        Me.MainGridLayoutManager.GridInfoObject = Nothing
        Me.MainGridLayoutManager.GridLayoutMenu = Nothing
        Me.MainGridLayoutManager.GridMenuEnable = True
        Me.MainGridLayoutManager.GridMenuVisible = False
        Me.MainGridLayoutManager.GridView = Me.MainGridView
        Me.MainGridLayoutManager.HelpMenuVisible = False
        Me.MainGridLayoutManager.Location = New System.Drawing.Point(231, 79)
        Me.MainGridLayoutManager.Margin = New System.Windows.Forms.Padding(4)
        Me.MainGridLayoutManager.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.MainGridLayoutManager.Name = "MainGridLayoutManager"
        Me.MainGridLayoutManager.NoAutoRowNo = False
        Me.MainGridLayoutManager.PrintMenu = Nothing
        Me.MainGridLayoutManager.PrintMenuVisible = False
        Me.MainGridLayoutManager.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.MainGridLayoutManager.RefreshMenuVisible = False
        Me.MainGridLayoutManager.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.MainGridLayoutManager.RP = Nothing
        Me.MainGridLayoutManager.SearchMenuVisible = False
        Me.MainGridLayoutManager.Size = New System.Drawing.Size(1356, 27)
        Me.MainGridLayoutManager.TabIndex = 9
        '
        'MainGrid
        '
        Me.MainGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GridLevelNode2.RelationName = "Level1"
        Me.MainGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode2})
        Me.MainGrid.Location = New System.Drawing.Point(24, 110)
        Me.MainGrid.MainView = Me.MainGridView
        Me.MainGrid.Name = "MainGrid"
        Me.MainGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ErrorBtn, Me.SettlementCmbEditor})
        Me.MainGrid.Size = New System.Drawing.Size(1563, 427)
        Me.MainGrid.TabIndex = 8
        Me.MainGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.MainGridView})
        '
        'MainGridView
        '
        Me.MainGridView.GridControl = Me.MainGrid
        Me.MainGridView.Name = "MainGridView"
        Me.MainGridView.OptionsFilter.UseNewCustomFilterDialog = True
        Me.MainGridView.OptionsSelection.MultiSelect = True
        '
        'ErrorBtn
        '
        Me.ErrorBtn.Appearance.Image = CType(resources.GetObject("ErrorBtn.Appearance.Image"), System.Drawing.Image)
        Me.ErrorBtn.Appearance.Options.UseImage = True
        Me.ErrorBtn.AutoHeight = False
        Me.ErrorBtn.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ErrorBtn.Name = "ErrorBtn"
        '
        'SettlementCmbEditor
        '
        Me.SettlementCmbEditor.Appearance.Options.UseBackColor = True
        Me.SettlementCmbEditor.Appearance.Options.UseTextOptions = True
        Me.SettlementCmbEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SettlementCmbEditor.AppearanceDropDown.Options.UseTextOptions = True
        Me.SettlementCmbEditor.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SettlementCmbEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph)})
        Me.SettlementCmbEditor.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.SettlementCmbEditor.Name = "SettlementCmbEditor"
        '
        'SendInvoiceBtn
        '
        Me.SendInvoiceBtn.Location = New System.Drawing.Point(24, 79)
        Me.SendInvoiceBtn.Name = "SendInvoiceBtn"
        Me.SendInvoiceBtn.Size = New System.Drawing.Size(216, 27)
        Me.SendInvoiceBtn.StyleController = Me.MainLayout
        Me.SendInvoiceBtn.TabIndex = 25
        Me.SendInvoiceBtn.Text = "ارسال فاکتورها به سامانه مودیان"
        '
        'NotSendGLM
        '
        Me.NotSendGLM.BackColor = System.Drawing.Color.Transparent
        Me.NotSendGLM.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.NotSendGLM.GL = Nothing
        Me.NotSendGLM.GridControl = Me.NotSendGrid
        Me.NotSendGLM.GridInfoObject = Nothing
        Me.NotSendGLM.GridLayoutMenu = Nothing
        Me.NotSendGLM.GridMenuEnable = True
        Me.NotSendGLM.GridMenuVisible = False
        Me.NotSendGLM.GridView = Me.NotSendGridView
        Me.NotSendGLM.HelpMenuVisible = False
        Me.NotSendGLM.Location = New System.Drawing.Point(244, 79)
        Me.NotSendGLM.Margin = New System.Windows.Forms.Padding(4)
        Me.NotSendGLM.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.NotSendGLM.Name = "NotSendGLM"
        Me.NotSendGLM.NoAutoRowNo = False
        Me.NotSendGLM.PrintMenu = Nothing
        Me.NotSendGLM.PrintMenuVisible = False
        Me.NotSendGLM.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.NotSendGLM.RefreshMenuVisible = False
        Me.NotSendGLM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.NotSendGLM.RP = Nothing
        Me.NotSendGLM.SearchMenuVisible = False
        Me.NotSendGLM.Size = New System.Drawing.Size(1343, 27)
        Me.NotSendGLM.TabIndex = 14
        '
        'NotSendGrid
        '
        Me.NotSendGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GridLevelNode3.RelationName = "Level1"
        Me.NotSendGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode3})
        Me.NotSendGrid.Location = New System.Drawing.Point(24, 110)
        Me.NotSendGrid.MainView = Me.NotSendGridView
        Me.NotSendGrid.Name = "NotSendGrid"
        Me.NotSendGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.ViewButton})
        Me.NotSendGrid.Size = New System.Drawing.Size(1563, 427)
        Me.NotSendGrid.TabIndex = 10
        Me.NotSendGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.NotSendGridView})
        '
        'NotSendGridView
        '
        Me.NotSendGridView.GridControl = Me.NotSendGrid
        Me.NotSendGridView.Name = "NotSendGridView"
        Me.NotSendGridView.OptionsFilter.UseNewCustomFilterDialog = True
        Me.NotSendGridView.OptionsSelection.MultiSelect = True
        '
        'ViewButton
        '
        Me.ViewButton.AutoHeight = False
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        ToolTipTitleItem1.Text = "حذف"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        EditorButtonImageOptions2.Image = CType(resources.GetObject("EditorButtonImageOptions2.Image"), System.Drawing.Image)
        ToolTipTitleItem2.Text = "ویرایش"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        EditorButtonImageOptions3.Image = CType(resources.GetObject("EditorButtonImageOptions3.Image"), System.Drawing.Image)
        ToolTipTitleItem3.Text = "اطلاعات صورتحساب"
        SuperToolTip3.Items.Add(ToolTipTitleItem3)
        Me.ViewButton.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "delete", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject4, SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, "", Nothing, SuperToolTip1, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "edit", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject8, SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, "", Nothing, SuperToolTip2, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "view", -1, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject12, SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, "", Nothing, SuperToolTip3, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.ViewButton.Name = "ViewButton"
        '
        'ReSendBtn
        '
        Me.ReSendBtn.Location = New System.Drawing.Point(24, 79)
        Me.ReSendBtn.Name = "ReSendBtn"
        Me.ReSendBtn.Size = New System.Drawing.Size(269, 27)
        Me.ReSendBtn.StyleController = Me.MainLayout
        Me.ReSendBtn.TabIndex = 27
        Me.ReSendBtn.Text = "ارسال مجدد فاکتورها"
        '
        'HasErrorGLM
        '
        Me.HasErrorGLM.BackColor = System.Drawing.Color.Transparent
        Me.HasErrorGLM.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.HasErrorGLM.GL = Nothing
        Me.HasErrorGLM.GridControl = Me.HasErrorGrid
        Me.HasErrorGLM.GridInfoObject = Nothing
        Me.HasErrorGLM.GridLayoutMenu = Nothing
        Me.HasErrorGLM.GridMenuEnable = True
        Me.HasErrorGLM.GridMenuVisible = False
        Me.HasErrorGLM.GridView = Me.HasErrorGridView
        Me.HasErrorGLM.HelpMenuVisible = False
        Me.HasErrorGLM.Location = New System.Drawing.Point(297, 79)
        Me.HasErrorGLM.Margin = New System.Windows.Forms.Padding(4)
        Me.HasErrorGLM.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.HasErrorGLM.Name = "HasErrorGLM"
        Me.HasErrorGLM.NoAutoRowNo = False
        Me.HasErrorGLM.PrintMenu = Nothing
        Me.HasErrorGLM.PrintMenuVisible = False
        Me.HasErrorGLM.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.HasErrorGLM.RefreshMenuVisible = False
        Me.HasErrorGLM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.HasErrorGLM.RP = Nothing
        Me.HasErrorGLM.SearchMenuVisible = False
        Me.HasErrorGLM.Size = New System.Drawing.Size(1290, 27)
        Me.HasErrorGLM.TabIndex = 16
        '
        'HasErrorGrid
        '
        Me.HasErrorGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GridLevelNode4.RelationName = "Level1"
        Me.HasErrorGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode4})
        Me.HasErrorGrid.Location = New System.Drawing.Point(24, 110)
        Me.HasErrorGrid.MainView = Me.HasErrorGridView
        Me.HasErrorGrid.Name = "HasErrorGrid"
        Me.HasErrorGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.View})
        Me.HasErrorGrid.Size = New System.Drawing.Size(1563, 427)
        Me.HasErrorGrid.TabIndex = 12
        Me.HasErrorGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.HasErrorGridView})
        '
        'HasErrorGridView
        '
        Me.HasErrorGridView.GridControl = Me.HasErrorGrid
        Me.HasErrorGridView.Name = "HasErrorGridView"
        Me.HasErrorGridView.OptionsFilter.UseNewCustomFilterDialog = True
        Me.HasErrorGridView.OptionsSelection.MultiSelect = True
        '
        'View
        '
        Me.View.Name = "View"
        '
        'ConfirmedGLM
        '
        Me.ConfirmedGLM.BackColor = System.Drawing.Color.Transparent
        Me.ConfirmedGLM.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ConfirmedGLM.GL = Nothing
        Me.ConfirmedGLM.GridControl = Me.ConfirmedGrid
        Me.ConfirmedGLM.GridInfoObject = Nothing
        Me.ConfirmedGLM.GridLayoutMenu = Nothing
        Me.ConfirmedGLM.GridMenuEnable = True
        Me.ConfirmedGLM.GridMenuVisible = False
        Me.ConfirmedGLM.GridView = Me.ConfirmedGridView
        Me.ConfirmedGLM.HelpMenuVisible = False
        Me.ConfirmedGLM.Location = New System.Drawing.Point(24, 79)
        Me.ConfirmedGLM.Margin = New System.Windows.Forms.Padding(4)
        Me.ConfirmedGLM.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.ConfirmedGLM.Name = "ConfirmedGLM"
        Me.ConfirmedGLM.NoAutoRowNo = False
        Me.ConfirmedGLM.PrintMenu = Nothing
        Me.ConfirmedGLM.PrintMenuVisible = False
        Me.ConfirmedGLM.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.ConfirmedGLM.RefreshMenuVisible = False
        Me.ConfirmedGLM.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ConfirmedGLM.RP = Nothing
        Me.ConfirmedGLM.SearchMenuVisible = False
        Me.ConfirmedGLM.Size = New System.Drawing.Size(1563, 27)
        Me.ConfirmedGLM.TabIndex = 17
        '
        'ConfirmedGrid
        '
        Me.ConfirmedGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        GridLevelNode5.RelationName = "Level1"
        Me.ConfirmedGrid.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode5})
        Me.ConfirmedGrid.Location = New System.Drawing.Point(24, 110)
        Me.ConfirmedGrid.MainView = Me.ConfirmedGridView
        Me.ConfirmedGrid.Name = "ConfirmedGrid"
        Me.ConfirmedGrid.Size = New System.Drawing.Size(1563, 427)
        Me.ConfirmedGrid.TabIndex = 13
        Me.ConfirmedGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.ConfirmedGridView})
        '
        'ConfirmedGridView
        '
        Me.ConfirmedGridView.GridControl = Me.ConfirmedGrid
        Me.ConfirmedGridView.Name = "ConfirmedGridView"
        Me.ConfirmedGridView.OptionsFilter.UseNewCustomFilterDialog = True
        Me.ConfirmedGridView.OptionsSelection.MultiSelect = True
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.MainTabbedGroup, Me.StartDateLay, Me.EndDateLay, Me.TypeLay, Me.PatternLay, Me.IssueLay, Me.TaxSettingLay, Me.SettlementLay})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1611, 561)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'MainTabbedGroup
        '
        Me.MainTabbedGroup.AppearanceTabPage.Header.Options.UseTextOptions = True
        Me.MainTabbedGroup.AppearanceTabPage.Header.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.MainTabbedGroup.HeaderAutoFill = DevExpress.Utils.DefaultBoolean.[True]
        Me.MainTabbedGroup.Location = New System.Drawing.Point(0, 26)
        Me.MainTabbedGroup.Name = "MainTabbedGroup"
        Me.MainTabbedGroup.SelectedTabPage = Me.InvoiceListTab
        Me.MainTabbedGroup.SelectedTabPageIndex = 0
        Me.MainTabbedGroup.ShowTabHeader = DevExpress.Utils.DefaultBoolean.[True]
        Me.MainTabbedGroup.Size = New System.Drawing.Size(1591, 515)
        Me.MainTabbedGroup.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.InvoiceListTab, Me.NotSendTab, Me.WaitingConfirmTab, Me.HasErrorTab, Me.ConfirmedTab})
        '
        'NotSendTab
        '
        ButtonImageOptions1.Image = CType(resources.GetObject("ButtonImageOptions1.Image"), System.Drawing.Image)
        ButtonImageOptions1.Location = DevExpress.XtraEditors.ButtonPanel.ImageLocation.BeforeText
        Me.NotSendTab.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Button", True, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", 1, True, Nothing, True, False, True, Nothing, -1)})
        Me.NotSendTab.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.NotSendTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem7, Me.LayoutControlItem11})
        Me.NotSendTab.Location = New System.Drawing.Point(0, 0)
        Me.NotSendTab.Name = "NotSendTab"
        Me.NotSendTab.Size = New System.Drawing.Size(1567, 462)
        Me.NotSendTab.Text = "ارسال نشده"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.NotSendGrid
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 31)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(1567, 431)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.NotSendGLM
        Me.LayoutControlItem7.Location = New System.Drawing.Point(220, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(1347, 31)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.SendInvoiceBtn
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(220, 31)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'InvoiceListTab
        '
        Me.InvoiceListTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem14})
        Me.InvoiceListTab.Location = New System.Drawing.Point(0, 0)
        Me.InvoiceListTab.Name = "InvoiceListTab"
        Me.InvoiceListTab.Size = New System.Drawing.Size(1567, 462)
        Me.InvoiceListTab.Text = "لیست فاکتورها"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.MainGrid
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 31)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(1567, 431)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.MainGridLayoutManager
        Me.LayoutControlItem2.Location = New System.Drawing.Point(207, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(1360, 31)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.PreapearBtn
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(207, 31)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        '
        'WaitingConfirmTab
        '
        Me.WaitingConfirmTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem8, Me.LayoutControlItem12})
        Me.WaitingConfirmTab.Location = New System.Drawing.Point(0, 0)
        Me.WaitingConfirmTab.Name = "WaitingConfirmTab"
        Me.WaitingConfirmTab.Size = New System.Drawing.Size(1567, 462)
        Me.WaitingConfirmTab.Text = "در انتظار تایید"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.WaitingConfirmGrid
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 31)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(1567, 431)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.WaitingConfirmedGLM
        Me.LayoutControlItem8.Location = New System.Drawing.Point(244, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(1323, 31)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.InqueryBtn
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(244, 31)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'HasErrorTab
        '
        Me.HasErrorTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem9, Me.LayoutControlItem13})
        Me.HasErrorTab.Location = New System.Drawing.Point(0, 0)
        Me.HasErrorTab.Name = "HasErrorTab"
        Me.HasErrorTab.Size = New System.Drawing.Size(1567, 462)
        Me.HasErrorTab.Text = "دارای خطا"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.HasErrorGrid
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 31)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(1567, 431)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.HasErrorGLM
        Me.LayoutControlItem9.Location = New System.Drawing.Point(273, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(1294, 31)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.ReSendBtn
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(273, 31)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'ConfirmedTab
        '
        Me.ConfirmedTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6, Me.LayoutControlItem10})
        Me.ConfirmedTab.Location = New System.Drawing.Point(0, 0)
        Me.ConfirmedTab.Name = "ConfirmedTab"
        Me.ConfirmedTab.Size = New System.Drawing.Size(1567, 462)
        Me.ConfirmedTab.Text = "تایید شده"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.ConfirmedGrid
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 31)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(1567, 431)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.ConfirmedGLM
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(1567, 31)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'StartDateLay
        '
        Me.StartDateLay.Control = Me.StartDateBox
        Me.StartDateLay.Location = New System.Drawing.Point(1445, 0)
        Me.StartDateLay.Name = "StartDateLay"
        Me.StartDateLay.Size = New System.Drawing.Size(146, 26)
        Me.StartDateLay.Text = "شروع"
        Me.StartDateLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.StartDateLay.TextSize = New System.Drawing.Size(29, 17)
        Me.StartDateLay.TextToControlDistance = 5
        '
        'EndDateLay
        '
        Me.EndDateLay.Control = Me.EndDateBox
        Me.EndDateLay.Location = New System.Drawing.Point(1291, 0)
        Me.EndDateLay.Name = "EndDateLay"
        Me.EndDateLay.Size = New System.Drawing.Size(154, 26)
        Me.EndDateLay.Text = "پایان"
        Me.EndDateLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.EndDateLay.TextSize = New System.Drawing.Size(19, 17)
        Me.EndDateLay.TextToControlDistance = 5
        '
        'TypeLay
        '
        Me.TypeLay.Control = Me.TypeCMB
        Me.TypeLay.Location = New System.Drawing.Point(1033, 0)
        Me.TypeLay.Name = "TypeLay"
        Me.TypeLay.Size = New System.Drawing.Size(258, 26)
        Me.TypeLay.Text = "نوع صورتحساب"
        Me.TypeLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.TypeLay.TextSize = New System.Drawing.Size(78, 17)
        Me.TypeLay.TextToControlDistance = 5
        '
        'PatternLay
        '
        Me.PatternLay.Control = Me.PatternCmb
        Me.PatternLay.Location = New System.Drawing.Point(753, 0)
        Me.PatternLay.Name = "PatternLay"
        Me.PatternLay.Size = New System.Drawing.Size(280, 26)
        Me.PatternLay.Text = "الگوی صورتحساب"
        Me.PatternLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.PatternLay.TextSize = New System.Drawing.Size(88, 17)
        Me.PatternLay.TextToControlDistance = 5
        '
        'IssueLay
        '
        Me.IssueLay.Control = Me.IssueCmb
        Me.IssueLay.Location = New System.Drawing.Point(472, 0)
        Me.IssueLay.Name = "IssueLay"
        Me.IssueLay.Size = New System.Drawing.Size(281, 26)
        Me.IssueLay.Text = "موضوع صورتحساب"
        Me.IssueLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.IssueLay.TextSize = New System.Drawing.Size(98, 17)
        Me.IssueLay.TextToControlDistance = 5
        '
        'TaxSettingLay
        '
        Me.TaxSettingLay.Control = Me.TaxSettingCmb
        Me.TaxSettingLay.Location = New System.Drawing.Point(0, 0)
        Me.TaxSettingLay.Name = "TaxSettingLay"
        Me.TaxSettingLay.Size = New System.Drawing.Size(244, 26)
        Me.TaxSettingLay.Text = "شناسه یکتا"
        Me.TaxSettingLay.TextSize = New System.Drawing.Size(50, 17)
        '
        'SettlementLay
        '
        Me.SettlementLay.Control = Me.SettlementCmb
        Me.SettlementLay.Location = New System.Drawing.Point(244, 0)
        Me.SettlementLay.Name = "SettlementLay"
        Me.SettlementLay.Size = New System.Drawing.Size(228, 26)
        Me.SettlementLay.Text = "نحوه تسویه"
        Me.SettlementLay.TextSize = New System.Drawing.Size(50, 17)
        '
        'MovadianInvoiceForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1611, 561)
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "MovadianInvoiceForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "فاکتور های سامانه مودیان"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.SettlementCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaxSettingCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IssueCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PatternCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WaitingConfirmGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WaitingConfirmGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WaitingViewBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorBtn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SettlementCmbEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotSendGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotSendGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ViewButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HasErrorGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HasErrorGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConfirmedGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConfirmedGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainTabbedGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NotSendTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceListTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WaitingConfirmTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HasErrorTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConfirmedTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StartDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EndDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PatternLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IssueLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaxSettingLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SettlementLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents MainGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents MainGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ConfirmedGLM As GridLayoutManagerCTRL
    Friend WithEvents ConfirmedGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents ConfirmedGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents HasErrorGLM As GridLayoutManagerCTRL
    Friend WithEvents HasErrorGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents HasErrorGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents WaitingConfirmedGLM As GridLayoutManagerCTRL
    Friend WithEvents WaitingConfirmGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents WaitingConfirmGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents NotSendGLM As GridLayoutManagerCTRL
    Friend WithEvents NotSendGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents NotSendGridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents MainGridLayoutManager As GridLayoutManagerCTRL
    Friend WithEvents MainTabbedGroup As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents InvoiceListTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NotSendTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents WaitingConfirmTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents HasErrorTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ConfirmedTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EndDateBox As PelvaVel.DateBoxPro
    Friend WithEvents StartDateBox As PelvaVel.DateBoxPro
    Friend WithEvents StartDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EndDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents IssueCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents PatternCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TypeCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TypeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PatternLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents IssueLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PreapearBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TaxSettingCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TaxSettingLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ReSendBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents InqueryBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SendInvoiceBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ErrorBtn As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents View As DevExpress.XtraEditors.Repository.RepositoryItemHypertextLabel
    Friend WithEvents ViewButton As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents WaitingViewBtn As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents SettlementCmbEditor As RepositoryComboBox
    Friend WithEvents SettlementCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents SettlementLay As DevExpress.XtraLayout.LayoutControlItem
End Class
