<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CloseFiscalYearForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CloseFiscalYearForm))
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.ConsolidationPersonChk = New DevExpress.XtraEditors.CheckEdit()
        Me.CloseDocBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.RefreshBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.CloseEndDateBox = New PelvaVel.DateBoxPro()
        Me.DateKindRadioBtn = New DevExpress.XtraEditors.RadioGroup()
        Me.ErrorListBox = New DevExpress.XtraEditors.ListBoxControl()
        Me.StockRemainBox = New DevExpress.XtraEditors.TextEdit()
        Me.MoeinPartnerRadioBtn = New DevExpress.XtraEditors.RadioGroup()
        Me.SaveBenefitAmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.PartnersGrid = New DevExpress.XtraGrid.GridControl()
        Me.PartnersView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColVisitorCMB = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSalePer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colAmount = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PersonLookUpCMB = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.BenefitLbl = New DevExpress.XtraEditors.LabelControl()
        Me.NewYearEndDate = New PelvaVel.DateBoxPro()
        Me.NewYearStartDate = New PelvaVel.DateBoxPro()
        Me.EditFiscalYearBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.IsActiveChk = New DevExpress.XtraEditors.CheckEdit()
        Me.TitleBox = New DevExpress.XtraEditors.TextEdit()
        Me.EndDateBox = New PelvaVel.DateBoxPro()
        Me.StartDateBox = New PelvaVel.DateBoxPro()
        Me.FiscalYearGrid = New DevExpress.XtraGrid.GridControl()
        Me.FiscalYearView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colId = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colStartDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colEndDate = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colActive = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.NewYearTitleBox = New DevExpress.XtraEditors.TextEdit()
        Me.SaveBenefitPerBox = New DevExpress.XtraEditors.TextEdit()
        Me.BenfitRadioBtn = New DevExpress.XtraEditors.RadioGroup()
        Me.CloseFiscalYearBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.CloseKindRadioBtn = New DevExpress.XtraEditors.RadioGroup()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.NewYearInfoLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PartnerGridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem1 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DateKindLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CloseEndDateLay = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.ConsolidationPersonChk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateKindRadioBtn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorListBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StockRemainBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoeinPartnerRadioBtn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveBenefitAmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PartnersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PartnersView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PersonLookUpCMB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IsActiveChk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FiscalYearGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FiscalYearView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewYearTitleBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveBenefitPerBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BenfitRadioBtn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CloseKindRadioBtn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewYearInfoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PartnerGridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateKindLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CloseEndDateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.ConsolidationPersonChk)
        Me.MainLayout.Controls.Add(Me.CloseDocBtn)
        Me.MainLayout.Controls.Add(Me.RefreshBtn)
        Me.MainLayout.Controls.Add(Me.CloseEndDateBox)
        Me.MainLayout.Controls.Add(Me.DateKindRadioBtn)
        Me.MainLayout.Controls.Add(Me.ErrorListBox)
        Me.MainLayout.Controls.Add(Me.StockRemainBox)
        Me.MainLayout.Controls.Add(Me.MoeinPartnerRadioBtn)
        Me.MainLayout.Controls.Add(Me.SaveBenefitAmountBox)
        Me.MainLayout.Controls.Add(Me.PartnersGrid)
        Me.MainLayout.Controls.Add(Me.BenefitLbl)
        Me.MainLayout.Controls.Add(Me.NewYearEndDate)
        Me.MainLayout.Controls.Add(Me.NewYearStartDate)
        Me.MainLayout.Controls.Add(Me.EditFiscalYearBtn)
        Me.MainLayout.Controls.Add(Me.IsActiveChk)
        Me.MainLayout.Controls.Add(Me.TitleBox)
        Me.MainLayout.Controls.Add(Me.EndDateBox)
        Me.MainLayout.Controls.Add(Me.StartDateBox)
        Me.MainLayout.Controls.Add(Me.FiscalYearGrid)
        Me.MainLayout.Controls.Add(Me.NewYearTitleBox)
        Me.MainLayout.Controls.Add(Me.SaveBenefitPerBox)
        Me.MainLayout.Controls.Add(Me.BenfitRadioBtn)
        Me.MainLayout.Controls.Add(Me.CloseFiscalYearBtn)
        Me.MainLayout.Controls.Add(Me.CloseKindRadioBtn)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1108, 245, 812, 500)
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(1455, 555)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'ConsolidationPersonChk
        '
        Me.ConsolidationPersonChk.EditValue = True
        Me.ConsolidationPersonChk.Location = New System.Drawing.Point(591, 63)
        Me.ConsolidationPersonChk.Name = "ConsolidationPersonChk"
        Me.ConsolidationPersonChk.Properties.Caption = "ادغام حساب های دریافتنی و پرداختنی اشخاص"
        Me.ConsolidationPersonChk.Size = New System.Drawing.Size(328, 21)
        Me.ConsolidationPersonChk.StyleController = Me.MainLayout
        Me.ConsolidationPersonChk.TabIndex = 26
        '
        'CloseDocBtn
        '
        Me.CloseDocBtn.Location = New System.Drawing.Point(591, 516)
        Me.CloseDocBtn.Name = "CloseDocBtn"
        Me.CloseDocBtn.Size = New System.Drawing.Size(209, 27)
        Me.CloseDocBtn.StyleController = Me.MainLayout
        Me.CloseDocBtn.TabIndex = 25
        Me.CloseDocBtn.Text = "ثبت سند اختتامیه"
        '
        'RefreshBtn
        '
        Me.RefreshBtn.Location = New System.Drawing.Point(804, 516)
        Me.RefreshBtn.Name = "RefreshBtn"
        Me.RefreshBtn.Size = New System.Drawing.Size(210, 27)
        Me.RefreshBtn.StyleController = Me.MainLayout
        Me.RefreshBtn.TabIndex = 24
        Me.RefreshBtn.Text = "بازخوانی"
        '
        'CloseEndDateBox
        '
        Me.CloseEndDateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.CloseEndDateBox.Editable = True
        Me.CloseEndDateBox.EditValue = "1393/05/06"
        Me.CloseEndDateBox.Location = New System.Drawing.Point(591, 94)
        Me.CloseEndDateBox.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.CloseEndDateBox.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.CloseEndDateBox.Name = "CloseEndDateBox"
        Me.CloseEndDateBox.ShamsiDate = "1393/05/06"
        Me.CloseEndDateBox.Size = New System.Drawing.Size(250, 27)
        Me.CloseEndDateBox.TabIndex = 23
        '
        'DateKindRadioBtn
        '
        Me.DateKindRadioBtn.Location = New System.Drawing.Point(923, 94)
        Me.DateKindRadioBtn.Name = "DateKindRadioBtn"
        Me.DateKindRadioBtn.Properties.Columns = 3
        Me.DateKindRadioBtn.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1S, Short), "تا پایان دوره"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2S, Short), "تا تاریخ مشخص")})
        Me.DateKindRadioBtn.Size = New System.Drawing.Size(357, 27)
        Me.DateKindRadioBtn.StyleController = Me.MainLayout
        Me.DateKindRadioBtn.TabIndex = 22
        '
        'ErrorListBox
        '
        Me.ErrorListBox.Location = New System.Drawing.Point(591, 416)
        Me.ErrorListBox.Name = "ErrorListBox"
        Me.ErrorListBox.Size = New System.Drawing.Size(852, 73)
        Me.ErrorListBox.StyleController = Me.MainLayout
        Me.ErrorListBox.TabIndex = 21
        '
        'StockRemainBox
        '
        Me.StockRemainBox.Enabled = False
        Me.StockRemainBox.Location = New System.Drawing.Point(591, 12)
        Me.StockRemainBox.Name = "StockRemainBox"
        Me.StockRemainBox.Properties.DisplayFormat.FormatString = "c"
        Me.StockRemainBox.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.StockRemainBox.Size = New System.Drawing.Size(261, 22)
        Me.StockRemainBox.StyleController = Me.MainLayout
        Me.StockRemainBox.TabIndex = 20
        '
        'MoeinPartnerRadioBtn
        '
        Me.MoeinPartnerRadioBtn.Location = New System.Drawing.Point(923, 235)
        Me.MoeinPartnerRadioBtn.Name = "MoeinPartnerRadioBtn"
        Me.MoeinPartnerRadioBtn.Properties.Columns = 3
        Me.MoeinPartnerRadioBtn.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1S, Short), "سهم سود و زیان"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2S, Short), "حساب های پرداختنی")})
        Me.MoeinPartnerRadioBtn.Size = New System.Drawing.Size(345, 27)
        Me.MoeinPartnerRadioBtn.StyleController = Me.MainLayout
        Me.MoeinPartnerRadioBtn.TabIndex = 19
        '
        'SaveBenefitAmountBox
        '
        Me.SaveBenefitAmountBox.Location = New System.Drawing.Point(603, 266)
        Me.SaveBenefitAmountBox.Name = "SaveBenefitAmountBox"
        Me.SaveBenefitAmountBox.Properties.DisplayFormat.FormatString = "c"
        Me.SaveBenefitAmountBox.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SaveBenefitAmountBox.Properties.EditFormat.FormatString = "c"
        Me.SaveBenefitAmountBox.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SaveBenefitAmountBox.Properties.Mask.EditMask = "c"
        Me.SaveBenefitAmountBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.SaveBenefitAmountBox.Size = New System.Drawing.Size(164, 22)
        Me.SaveBenefitAmountBox.StyleController = Me.MainLayout
        Me.SaveBenefitAmountBox.TabIndex = 18
        '
        'PartnersGrid
        '
        Me.PartnersGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PartnersGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        Me.PartnersGrid.Location = New System.Drawing.Point(603, 312)
        Me.PartnersGrid.MainView = Me.PartnersView
        Me.PartnersGrid.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PartnersGrid.Name = "PartnersGrid"
        Me.PartnersGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.PersonLookUpCMB, Me.RepositoryItemTextEdit3})
        Me.PartnersGrid.Size = New System.Drawing.Size(828, 88)
        Me.PartnersGrid.TabIndex = 17
        Me.PartnersGrid.TabStop = False
        Me.PartnersGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.PartnersView})
        '
        'PartnersView
        '
        Me.PartnersView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColVisitorCMB, Me.ColSalePer, Me.colAmount, Me.GridColumn1})
        Me.PartnersView.DetailHeight = 431
        Me.PartnersView.GridControl = Me.PartnersGrid
        Me.PartnersView.Name = "PartnersView"
        Me.PartnersView.OptionsCustomization.AllowFilter = False
        Me.PartnersView.OptionsCustomization.AllowSort = False
        Me.PartnersView.OptionsMenu.EnableColumnMenu = False
        Me.PartnersView.OptionsMenu.EnableFooterMenu = False
        Me.PartnersView.OptionsMenu.EnableGroupPanelMenu = False
        Me.PartnersView.OptionsNavigation.AutoFocusNewRow = True
        Me.PartnersView.OptionsNavigation.EnterMoveNextColumn = True
        Me.PartnersView.OptionsNavigation.UseTabKey = False
        Me.PartnersView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.PartnersView.OptionsView.ShowDetailButtons = False
        Me.PartnersView.OptionsView.ShowGroupPanel = False
        '
        'ColVisitorCMB
        '
        Me.ColVisitorCMB.AppearanceCell.Options.UseTextOptions = True
        Me.ColVisitorCMB.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColVisitorCMB.AppearanceHeader.Options.UseTextOptions = True
        Me.ColVisitorCMB.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColVisitorCMB.Caption = "نام"
        Me.ColVisitorCMB.FieldName = "Title"
        Me.ColVisitorCMB.MinWidth = 26
        Me.ColVisitorCMB.Name = "ColVisitorCMB"
        Me.ColVisitorCMB.OptionsColumn.AllowEdit = False
        Me.ColVisitorCMB.OptionsColumn.AllowFocus = False
        Me.ColVisitorCMB.Visible = True
        Me.ColVisitorCMB.VisibleIndex = 0
        Me.ColVisitorCMB.Width = 208
        '
        'ColSalePer
        '
        Me.ColSalePer.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSalePer.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSalePer.Caption = "درصد"
        Me.ColSalePer.DisplayFormat.FormatString = "p2"
        Me.ColSalePer.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ColSalePer.FieldName = "StockPer"
        Me.ColSalePer.MinWidth = 26
        Me.ColSalePer.Name = "ColSalePer"
        Me.ColSalePer.OptionsColumn.AllowEdit = False
        Me.ColSalePer.OptionsColumn.AllowFocus = False
        Me.ColSalePer.Visible = True
        Me.ColSalePer.VisibleIndex = 1
        Me.ColSalePer.Width = 98
        '
        'colAmount
        '
        Me.colAmount.AppearanceHeader.Options.UseTextOptions = True
        Me.colAmount.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colAmount.Caption = "مبلغ"
        Me.colAmount.DisplayFormat.FormatString = "c"
        Me.colAmount.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.colAmount.FieldName = "Amount"
        Me.colAmount.MinWidth = 25
        Me.colAmount.Name = "colAmount"
        Me.colAmount.OptionsColumn.AllowEdit = False
        Me.colAmount.OptionsColumn.AllowFocus = False
        Me.colAmount.Visible = True
        Me.colAmount.VisibleIndex = 2
        Me.colAmount.Width = 94
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "GridColumn1"
        Me.GridColumn1.FieldName = "AccountSysCode"
        Me.GridColumn1.MinWidth = 25
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.AllowFocus = False
        Me.GridColumn1.Width = 94
        '
        'PersonLookUpCMB
        '
        Me.PersonLookUpCMB.AutoHeight = False
        Me.PersonLookUpCMB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PersonLookUpCMB.Name = "PersonLookUpCMB"
        Me.PersonLookUpCMB.ShowFooter = False
        Me.PersonLookUpCMB.ShowHeader = False
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.DisplayFormat.FormatString = "p2"
        Me.RepositoryItemTextEdit3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit3.EditFormat.FormatString = "p2"
        Me.RepositoryItemTextEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit3.Mask.EditMask = "p2"
        Me.RepositoryItemTextEdit3.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        Me.RepositoryItemTextEdit3.NullText = "0"
        '
        'BenefitLbl
        '
        Me.BenefitLbl.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.BenefitLbl.Location = New System.Drawing.Point(591, 43)
        Me.BenefitLbl.Name = "BenefitLbl"
        Me.BenefitLbl.Size = New System.Drawing.Size(852, 16)
        Me.BenefitLbl.StyleController = Me.MainLayout
        Me.BenefitLbl.TabIndex = 16
        '
        'NewYearEndDate
        '
        Me.NewYearEndDate.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.NewYearEndDate.Editable = True
        Me.NewYearEndDate.EditValue = "1393/05/06"
        Me.NewYearEndDate.Location = New System.Drawing.Point(603, 161)
        Me.NewYearEndDate.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.NewYearEndDate.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.NewYearEndDate.Name = "NewYearEndDate"
        Me.NewYearEndDate.ShamsiDate = "1393/05/06"
        Me.NewYearEndDate.Size = New System.Drawing.Size(197, 22)
        Me.NewYearEndDate.TabIndex = 15
        '
        'NewYearStartDate
        '
        Me.NewYearStartDate.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.NewYearStartDate.Editable = True
        Me.NewYearStartDate.EditValue = "1393/05/06"
        Me.NewYearStartDate.Location = New System.Drawing.Point(856, 161)
        Me.NewYearStartDate.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.NewYearStartDate.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.NewYearStartDate.Name = "NewYearStartDate"
        Me.NewYearStartDate.ShamsiDate = "1393/05/06"
        Me.NewYearStartDate.Size = New System.Drawing.Size(206, 22)
        Me.NewYearStartDate.TabIndex = 14
        '
        'EditFiscalYearBtn
        '
        Me.EditFiscalYearBtn.ImageOptions.Image = CType(resources.GetObject("EditFiscalYearBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.EditFiscalYearBtn.Location = New System.Drawing.Point(24, 94)
        Me.EditFiscalYearBtn.Name = "EditFiscalYearBtn"
        Me.EditFiscalYearBtn.Size = New System.Drawing.Size(536, 36)
        Me.EditFiscalYearBtn.StyleController = Me.MainLayout
        Me.EditFiscalYearBtn.TabIndex = 13
        Me.EditFiscalYearBtn.Text = "ویرایش"
        '
        'IsActiveChk
        '
        Me.IsActiveChk.Location = New System.Drawing.Point(354, 69)
        Me.IsActiveChk.Name = "IsActiveChk"
        Me.IsActiveChk.Properties.Caption = "فعال"
        Me.IsActiveChk.Size = New System.Drawing.Size(41, 21)
        Me.IsActiveChk.StyleController = Me.MainLayout
        Me.IsActiveChk.TabIndex = 12
        '
        'TitleBox
        '
        Me.TitleBox.Location = New System.Drawing.Point(399, 68)
        Me.TitleBox.Name = "TitleBox"
        Me.TitleBox.Size = New System.Drawing.Size(161, 22)
        Me.TitleBox.StyleController = Me.MainLayout
        Me.TitleBox.TabIndex = 11
        '
        'EndDateBox
        '
        Me.EndDateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.EndDateBox.Editable = True
        Me.EndDateBox.EditValue = "1393/05/06"
        Me.EndDateBox.Location = New System.Drawing.Point(24, 68)
        Me.EndDateBox.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.EndDateBox.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.EndDateBox.Name = "EndDateBox"
        Me.EndDateBox.ShamsiDate = "1393/05/06"
        Me.EndDateBox.Size = New System.Drawing.Size(161, 22)
        Me.EndDateBox.TabIndex = 10
        '
        'StartDateBox
        '
        Me.StartDateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.StartDateBox.Editable = True
        Me.StartDateBox.EditValue = "1393/05/06"
        Me.StartDateBox.Location = New System.Drawing.Point(189, 68)
        Me.StartDateBox.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.StartDateBox.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.StartDateBox.Name = "StartDateBox"
        Me.StartDateBox.ShamsiDate = "1393/05/06"
        Me.StartDateBox.Size = New System.Drawing.Size(161, 22)
        Me.StartDateBox.TabIndex = 9
        '
        'FiscalYearGrid
        '
        Me.FiscalYearGrid.Location = New System.Drawing.Point(24, 134)
        Me.FiscalYearGrid.MainView = Me.FiscalYearView
        Me.FiscalYearGrid.Name = "FiscalYearGrid"
        Me.FiscalYearGrid.Size = New System.Drawing.Size(536, 397)
        Me.FiscalYearGrid.TabIndex = 8
        Me.FiscalYearGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.FiscalYearView})
        '
        'FiscalYearView
        '
        Me.FiscalYearView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colId, Me.colTitle, Me.colStartDate, Me.colEndDate, Me.colActive})
        Me.FiscalYearView.GridControl = Me.FiscalYearGrid
        Me.FiscalYearView.Name = "FiscalYearView"
        Me.FiscalYearView.OptionsView.ShowGroupPanel = False
        '
        'colId
        '
        Me.colId.AppearanceCell.Options.UseTextOptions = True
        Me.colId.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colId.AppearanceHeader.Options.UseTextOptions = True
        Me.colId.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colId.Caption = "کد"
        Me.colId.FieldName = "Id"
        Me.colId.MinWidth = 25
        Me.colId.Name = "colId"
        Me.colId.OptionsColumn.AllowEdit = False
        Me.colId.OptionsColumn.AllowFocus = False
        Me.colId.OptionsColumn.ReadOnly = True
        Me.colId.Visible = True
        Me.colId.VisibleIndex = 0
        Me.colId.Width = 50
        '
        'colTitle
        '
        Me.colTitle.AppearanceCell.Options.UseTextOptions = True
        Me.colTitle.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colTitle.AppearanceHeader.Options.UseTextOptions = True
        Me.colTitle.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colTitle.Caption = "عنوان"
        Me.colTitle.FieldName = "Title"
        Me.colTitle.MinWidth = 25
        Me.colTitle.Name = "colTitle"
        Me.colTitle.OptionsColumn.AllowEdit = False
        Me.colTitle.OptionsColumn.AllowFocus = False
        Me.colTitle.OptionsColumn.ReadOnly = True
        Me.colTitle.Visible = True
        Me.colTitle.VisibleIndex = 1
        Me.colTitle.Width = 141
        '
        'colStartDate
        '
        Me.colStartDate.AppearanceCell.Options.UseTextOptions = True
        Me.colStartDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colStartDate.AppearanceHeader.Options.UseTextOptions = True
        Me.colStartDate.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colStartDate.Caption = "تاریخ شروع"
        Me.colStartDate.FieldName = "StartDateShamsi"
        Me.colStartDate.MinWidth = 25
        Me.colStartDate.Name = "colStartDate"
        Me.colStartDate.OptionsColumn.AllowEdit = False
        Me.colStartDate.OptionsColumn.AllowFocus = False
        Me.colStartDate.OptionsColumn.ReadOnly = True
        Me.colStartDate.Visible = True
        Me.colStartDate.VisibleIndex = 2
        Me.colStartDate.Width = 135
        '
        'colEndDate
        '
        Me.colEndDate.AppearanceCell.Options.UseTextOptions = True
        Me.colEndDate.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colEndDate.AppearanceHeader.Options.UseTextOptions = True
        Me.colEndDate.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colEndDate.Caption = "تاریخ پایان"
        Me.colEndDate.FieldName = "EndDateShamsi"
        Me.colEndDate.MinWidth = 25
        Me.colEndDate.Name = "colEndDate"
        Me.colEndDate.OptionsColumn.AllowEdit = False
        Me.colEndDate.OptionsColumn.AllowFocus = False
        Me.colEndDate.OptionsColumn.ReadOnly = True
        Me.colEndDate.Visible = True
        Me.colEndDate.VisibleIndex = 3
        Me.colEndDate.Width = 116
        '
        'colActive
        '
        Me.colActive.AppearanceCell.Options.UseTextOptions = True
        Me.colActive.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.colActive.AppearanceHeader.Options.UseTextOptions = True
        Me.colActive.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colActive.Caption = "فعال"
        Me.colActive.FieldName = "Active"
        Me.colActive.MinWidth = 25
        Me.colActive.Name = "colActive"
        Me.colActive.OptionsColumn.AllowEdit = False
        Me.colActive.OptionsColumn.AllowFocus = False
        Me.colActive.OptionsColumn.ReadOnly = True
        Me.colActive.Visible = True
        Me.colActive.VisibleIndex = 4
        Me.colActive.Width = 49
        '
        'NewYearTitleBox
        '
        Me.NewYearTitleBox.Location = New System.Drawing.Point(1128, 161)
        Me.NewYearTitleBox.Name = "NewYearTitleBox"
        Me.NewYearTitleBox.Size = New System.Drawing.Size(226, 22)
        Me.NewYearTitleBox.StyleController = Me.MainLayout
        Me.NewYearTitleBox.TabIndex = 7
        '
        'SaveBenefitPerBox
        '
        Me.SaveBenefitPerBox.Location = New System.Drawing.Point(923, 266)
        Me.SaveBenefitPerBox.Name = "SaveBenefitPerBox"
        Me.SaveBenefitPerBox.Properties.DisplayFormat.FormatString = "p"
        Me.SaveBenefitPerBox.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SaveBenefitPerBox.Properties.EditFormat.FormatString = "p"
        Me.SaveBenefitPerBox.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.SaveBenefitPerBox.Properties.Mask.EditMask = "p"
        Me.SaveBenefitPerBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.SaveBenefitPerBox.Size = New System.Drawing.Size(136, 22)
        Me.SaveBenefitPerBox.StyleController = Me.MainLayout
        Me.SaveBenefitPerBox.TabIndex = 6
        '
        'BenfitRadioBtn
        '
        Me.BenfitRadioBtn.Location = New System.Drawing.Point(923, 12)
        Me.BenfitRadioBtn.Name = "BenfitRadioBtn"
        Me.BenfitRadioBtn.Properties.Columns = 3
        Me.BenfitRadioBtn.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1S, Short), "آخرین خرید"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2S, Short), "میانگین موزون"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(3S, Short), "فایفو")})
        Me.BenfitRadioBtn.Size = New System.Drawing.Size(357, 27)
        Me.BenfitRadioBtn.StyleController = Me.MainLayout
        Me.BenfitRadioBtn.TabIndex = 5
        '
        'CloseFiscalYearBtn
        '
        Me.CloseFiscalYearBtn.Location = New System.Drawing.Point(1018, 516)
        Me.CloseFiscalYearBtn.Name = "CloseFiscalYearBtn"
        Me.CloseFiscalYearBtn.Size = New System.Drawing.Size(425, 27)
        Me.CloseFiscalYearBtn.StyleController = Me.MainLayout
        Me.CloseFiscalYearBtn.TabIndex = 4
        Me.CloseFiscalYearBtn.Text = "بستن سال مالی"
        '
        'CloseKindRadioBtn
        '
        Me.CloseKindRadioBtn.Location = New System.Drawing.Point(923, 63)
        Me.CloseKindRadioBtn.Name = "CloseKindRadioBtn"
        Me.CloseKindRadioBtn.Properties.Columns = 3
        Me.CloseKindRadioBtn.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(1S, Short), "عدم حذف اسناد دوره های قبل"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CType(2S, Short), "حدف اسناد دوره های قبل")})
        Me.CloseKindRadioBtn.Size = New System.Drawing.Size(357, 27)
        Me.CloseKindRadioBtn.StyleController = Me.MainLayout
        Me.CloseKindRadioBtn.TabIndex = 5
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem1, Me.LayoutControlGroup2, Me.SplitterItem1, Me.NewYearInfoLay, Me.LayoutControlGroup3, Me.EmptySpaceItem1, Me.LayoutControlItem18, Me.LayoutControlItem19, Me.LayoutControlItem20, Me.LayoutControlItem14, Me.LayoutControlItem17, Me.LayoutControlItem13, Me.LayoutControlItem21, Me.DateKindLay, Me.CloseEndDateLay})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1455, 555)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.BenfitRadioBtn
        Me.LayoutControlItem2.Location = New System.Drawing.Point(911, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(524, 31)
        Me.LayoutControlItem2.Text = "روش ارزیابی انبار"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(160, 17)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.CloseFiscalYearBtn
        Me.LayoutControlItem1.Location = New System.Drawing.Point(1006, 504)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(429, 31)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem8, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem10, Me.LayoutControlItem9, Me.EmptySpaceItem2})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(564, 535)
        Me.LayoutControlGroup2.Text = "دوره های مالی"
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.TitleBox
        Me.LayoutControlItem8.Location = New System.Drawing.Point(375, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(165, 46)
        Me.LayoutControlItem8.Text = "عنوان سال مالی"
        Me.LayoutControlItem8.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(160, 17)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.FiscalYearGrid
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 86)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(540, 401)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.StartDateBox
        Me.LayoutControlItem6.Location = New System.Drawing.Point(165, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(165, 46)
        Me.LayoutControlItem6.Text = "شروع"
        Me.LayoutControlItem6.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(160, 17)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.EndDateBox
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(165, 46)
        Me.LayoutControlItem7.Text = "پایان"
        Me.LayoutControlItem7.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(160, 17)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.EditFiscalYearBtn
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 46)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(540, 40)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.IsActiveChk
        Me.LayoutControlItem9.Location = New System.Drawing.Point(330, 21)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(45, 25)
        Me.LayoutControlItem9.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(330, 0)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(45, 21)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(564, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(15, 535)
        '
        'NewYearInfoLay
        '
        Me.NewYearInfoLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem11, Me.LayoutControlItem12})
        Me.NewYearInfoLay.Location = New System.Drawing.Point(579, 113)
        Me.NewYearInfoLay.Name = "NewYearInfoLay"
        Me.NewYearInfoLay.Size = New System.Drawing.Size(856, 74)
        Me.NewYearInfoLay.Text = "اطلاعات سال مالی جدید"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.NewYearTitleBox
        Me.LayoutControlItem4.Location = New System.Drawing.Point(525, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(307, 26)
        Me.LayoutControlItem4.Text = "عنوان سال مالی"
        Me.LayoutControlItem4.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(72, 17)
        Me.LayoutControlItem4.TextToControlDistance = 5
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.NewYearStartDate
        Me.LayoutControlItem11.Location = New System.Drawing.Point(253, 0)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(272, 26)
        Me.LayoutControlItem11.Text = "تاریخ شروع"
        Me.LayoutControlItem11.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(57, 17)
        Me.LayoutControlItem11.TextToControlDistance = 5
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.NewYearEndDate
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(253, 26)
        Me.LayoutControlItem12.Text = "تاریخ پایان"
        Me.LayoutControlItem12.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(47, 17)
        Me.LayoutControlItem12.TextToControlDistance = 5
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem15, Me.PartnerGridLay, Me.LayoutControlItem16, Me.SimpleLabelItem1})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(579, 187)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(856, 217)
        Me.LayoutControlGroup3.Text = "تقسیم سود"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.SaveBenefitPerBox
        Me.LayoutControlItem3.Location = New System.Drawing.Point(320, 31)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(512, 26)
        Me.LayoutControlItem3.Text = "درصد انتقال سود و زیان به حساب سود و زیان انباشته(سنواتی) را مشخص کنید "
        Me.LayoutControlItem3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(367, 17)
        Me.LayoutControlItem3.TextToControlDistance = 5
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.SaveBenefitAmountBox
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 31)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(320, 26)
        Me.LayoutControlItem15.Text = "مبلغ سود و زیان انباشته(سنواتی)"
        Me.LayoutControlItem15.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(147, 17)
        Me.LayoutControlItem15.TextToControlDistance = 5
        '
        'PartnerGridLay
        '
        Me.PartnerGridLay.Control = Me.PartnersGrid
        Me.PartnerGridLay.Location = New System.Drawing.Point(0, 57)
        Me.PartnerGridLay.Name = "PartnerGridLay"
        Me.PartnerGridLay.Size = New System.Drawing.Size(832, 112)
        Me.PartnerGridLay.Text = "سهم سود و زیان شرکا"
        Me.PartnerGridLay.TextLocation = DevExpress.Utils.Locations.Top
        Me.PartnerGridLay.TextSize = New System.Drawing.Size(160, 17)
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.MoeinPartnerRadioBtn
        Me.LayoutControlItem16.Location = New System.Drawing.Point(320, 0)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(512, 31)
        Me.LayoutControlItem16.Text = "حساب معین سود و زیان سهامداران"
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(160, 17)
        '
        'SimpleLabelItem1
        '
        Me.SimpleLabelItem1.AllowHotTrack = False
        Me.SimpleLabelItem1.Location = New System.Drawing.Point(0, 0)
        Me.SimpleLabelItem1.Name = "SimpleLabelItem1"
        Me.SimpleLabelItem1.Size = New System.Drawing.Size(320, 31)
        Me.SimpleLabelItem1.Text = " "
        Me.SimpleLabelItem1.TextSize = New System.Drawing.Size(160, 17)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(579, 481)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(856, 23)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.ErrorListBox
        Me.LayoutControlItem18.Location = New System.Drawing.Point(579, 404)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(856, 77)
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextVisible = False
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.RefreshBtn
        Me.LayoutControlItem19.Location = New System.Drawing.Point(792, 504)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(214, 31)
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.CloseDocBtn
        Me.LayoutControlItem20.Location = New System.Drawing.Point(579, 504)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(213, 31)
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem20.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.CloseKindRadioBtn
        Me.LayoutControlItem14.CustomizationFormText = "روش ارزیابی انبار"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(911, 51)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.OptionsPrint.AppearanceItemCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!)
        Me.LayoutControlItem14.OptionsPrint.AppearanceItemCaption.Options.UseFont = True
        Me.LayoutControlItem14.Size = New System.Drawing.Size(524, 31)
        Me.LayoutControlItem14.Text = "روش بستن سال مالی"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(160, 17)
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.StockRemainBox
        Me.LayoutControlItem17.Location = New System.Drawing.Point(579, 0)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(332, 31)
        Me.LayoutControlItem17.Text = "موجودی انبار"
        Me.LayoutControlItem17.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(62, 17)
        Me.LayoutControlItem17.TextToControlDistance = 5
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.BenefitLbl
        Me.LayoutControlItem13.Location = New System.Drawing.Point(579, 31)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(856, 20)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem13.TextVisible = False
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.ConsolidationPersonChk
        Me.LayoutControlItem21.Location = New System.Drawing.Point(579, 51)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(332, 31)
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextVisible = False
        '
        'DateKindLay
        '
        Me.DateKindLay.Control = Me.DateKindRadioBtn
        Me.DateKindLay.Location = New System.Drawing.Point(911, 82)
        Me.DateKindLay.Name = "DateKindLay"
        Me.DateKindLay.Size = New System.Drawing.Size(524, 31)
        Me.DateKindLay.Text = "بستن سال مالی"
        Me.DateKindLay.TextSize = New System.Drawing.Size(160, 17)
        '
        'CloseEndDateLay
        '
        Me.CloseEndDateLay.Control = Me.CloseEndDateBox
        Me.CloseEndDateLay.Location = New System.Drawing.Point(579, 82)
        Me.CloseEndDateLay.Name = "CloseEndDateLay"
        Me.CloseEndDateLay.Size = New System.Drawing.Size(332, 31)
        Me.CloseEndDateLay.Text = "تاریخ پایان دوره"
        Me.CloseEndDateLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.CloseEndDateLay.TextSize = New System.Drawing.Size(73, 17)
        Me.CloseEndDateLay.TextToControlDistance = 5
        '
        'CloseFiscalYearForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1455, 555)
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "CloseFiscalYearForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "بستن سال مالی"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.ConsolidationPersonChk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateKindRadioBtn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorListBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StockRemainBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoeinPartnerRadioBtn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveBenefitAmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PartnersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PartnersView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PersonLookUpCMB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IsActiveChk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FiscalYearGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FiscalYearView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewYearTitleBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveBenefitPerBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BenfitRadioBtn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CloseKindRadioBtn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewYearInfoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PartnerGridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateKindLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CloseEndDateLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents NewYearTitleBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SaveBenefitPerBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BenfitRadioBtn As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents CloseFiscalYearBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FiscalYearGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents FiscalYearView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colId As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colStartDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colEndDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colActive As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents IsActiveChk As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TitleBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents EndDateBox As PelvaVel.DateBoxPro
    Friend WithEvents StartDateBox As PelvaVel.DateBoxPro
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EditFiscalYearBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem
    Friend WithEvents NewYearEndDate As PelvaVel.DateBoxPro
    Friend WithEvents NewYearStartDate As PelvaVel.DateBoxPro
    Friend WithEvents NewYearInfoLay As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BenefitLbl As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PartnersGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents PartnersView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ColVisitorCMB As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PersonLookUpCMB As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents ColSalePer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents PartnerGridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SaveBenefitAmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents colAmount As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CloseKindRadioBtn As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MoeinPartnerRadioBtn As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StockRemainBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ErrorListBox As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CloseEndDateBox As PelvaVel.DateBoxPro
    Friend WithEvents DateKindRadioBtn As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents DateKindLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CloseEndDateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RefreshBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CloseDocBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ConsolidationPersonChk As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem1 As DevExpress.XtraLayout.SimpleLabelItem
End Class
