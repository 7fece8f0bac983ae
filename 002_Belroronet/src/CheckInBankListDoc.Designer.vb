<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheckInBankListDoc
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.PartnerGrid = New DevExpress.XtraGrid.GridControl()
        Me.PartnerView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colMoein = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.MoeinPartnerCMB = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colPartner = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PartnerCMB = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.CheckGrid = New DevExpress.XtraGrid.GridControl()
        Me.CheckView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colOwner = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BelongToCMB = New DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit()
        Me.RepositoryItemGridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.DateCol = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridDateEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BankListCmb = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridAmountEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColSerial = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridSerialEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.ColSayadiCode = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColSayadiStatus = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.SayadiLookUpEdit = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.ColIsTransfferd = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.IsTransfferdCHK = New DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.PartnerGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PartnerView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoeinPartnerCMB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PartnerCMB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BelongToCMB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDateEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BankListCmb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAmountEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSerialEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SayadiLookUpEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IsTransfferdCHK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.btnSave)
        Me.LayoutControl1.Controls.Add(Me.PartnerGrid)
        Me.LayoutControl1.Controls.Add(Me.CheckGrid)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1108, 182, 812, 500)
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(966, 530)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(12, 491)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(942, 27)
        Me.btnSave.StyleController = Me.LayoutControl1
        Me.btnSave.TabIndex = 75
        Me.btnSave.Text = "ذخیره"
        '
        'PartnerGrid
        '
        '
        'PartnerGrid.EmbeddedNavigator
        '
        Me.PartnerGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.PartnerGrid.Enabled = False
        Me.PartnerGrid.Location = New System.Drawing.Point(12, 360)
        Me.PartnerGrid.MainView = Me.PartnerView
        Me.PartnerGrid.Margin = New System.Windows.Forms.Padding(4)
        Me.PartnerGrid.Name = "PartnerGrid"
        Me.PartnerGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit3, Me.PartnerCMB, Me.MoeinPartnerCMB})
        Me.PartnerGrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PartnerGrid.Size = New System.Drawing.Size(942, 127)
        Me.PartnerGrid.TabIndex = 74
        Me.PartnerGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.PartnerView})
        '
        'PartnerView
        '
        Me.PartnerView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PartnerView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.PartnerView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colMoein, Me.colPartner, Me.GridColumn2, Me.GridColumn9})
        Me.PartnerView.DetailHeight = 431
        Me.PartnerView.FixedLineWidth = 3
        Me.PartnerView.GridControl = Me.PartnerGrid
        Me.PartnerView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "mount", Me.GridColumn9, "C")})
        Me.PartnerView.Name = "PartnerView"
        Me.PartnerView.OptionsCustomization.AllowFilter = False
        Me.PartnerView.OptionsCustomization.AllowGroup = False
        Me.PartnerView.OptionsCustomization.AllowSort = False
        Me.PartnerView.OptionsFilter.AllowColumnMRUFilterList = False
        Me.PartnerView.OptionsFilter.AllowMRUFilterList = False
        Me.PartnerView.OptionsMenu.EnableColumnMenu = False
        Me.PartnerView.OptionsMenu.EnableFooterMenu = False
        Me.PartnerView.OptionsMenu.EnableGroupPanelMenu = False
        Me.PartnerView.OptionsNavigation.AutoMoveRowFocus = False
        Me.PartnerView.OptionsView.ShowGroupPanel = False
        Me.PartnerView.PaintStyleName = "Skin"
        '
        'colMoein
        '
        Me.colMoein.AppearanceHeader.Options.UseTextOptions = True
        Me.colMoein.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colMoein.Caption = "حقوق صاحبان سهام(معین)"
        Me.colMoein.ColumnEdit = Me.MoeinPartnerCMB
        Me.colMoein.FieldName = "MoeinAccountID"
        Me.colMoein.MinWidth = 25
        Me.colMoein.Name = "colMoein"
        Me.colMoein.Visible = True
        Me.colMoein.VisibleIndex = 0
        Me.colMoein.Width = 94
        '
        'MoeinPartnerCMB
        '
        Me.MoeinPartnerCMB.AutoHeight = False
        Me.MoeinPartnerCMB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.MoeinPartnerCMB.Name = "MoeinPartnerCMB"
        Me.MoeinPartnerCMB.PopupView = Me.GridView3
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'colPartner
        '
        Me.colPartner.AppearanceHeader.Options.UseTextOptions = True
        Me.colPartner.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colPartner.Caption = "شرکا(تفصیل)"
        Me.colPartner.ColumnEdit = Me.PartnerCMB
        Me.colPartner.FieldName = "AccountSysCode"
        Me.colPartner.MinWidth = 25
        Me.colPartner.Name = "colPartner"
        Me.colPartner.Visible = True
        Me.colPartner.VisibleIndex = 1
        Me.colPartner.Width = 94
        '
        'PartnerCMB
        '
        Me.PartnerCMB.AutoHeight = False
        Me.PartnerCMB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PartnerCMB.Name = "PartnerCMB"
        Me.PartnerCMB.PopupView = Me.GridView2
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn2.Caption = "شرح"
        Me.GridColumn2.FieldName = "Comment"
        Me.GridColumn2.MinWidth = 24
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 2
        Me.GridColumn2.Width = 106
        '
        'GridColumn9
        '
        Me.GridColumn9.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn9.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn9.Caption = "مبلغ"
        Me.GridColumn9.ColumnEdit = Me.RepositoryItemTextEdit3
        Me.GridColumn9.DisplayFormat.FormatString = "c"
        Me.GridColumn9.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn9.FieldName = "Ammount"
        Me.GridColumn9.MinWidth = 24
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.Visible = True
        Me.GridColumn9.VisibleIndex = 3
        Me.GridColumn9.Width = 107
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.Mask.EditMask = "c"
        Me.RepositoryItemTextEdit3.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'CheckGrid
        '
        '
        'CheckGrid.EmbeddedNavigator
        '
        Me.CheckGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckGrid.Location = New System.Drawing.Point(12, 12)
        Me.CheckGrid.MainView = Me.CheckView
        Me.CheckGrid.Margin = New System.Windows.Forms.Padding(4)
        Me.CheckGrid.Name = "CheckGrid"
        Me.CheckGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.BankListCmb, Me.GridDateEditor, Me.GridSerialEditor, Me.GridAmountEditor, Me.SayadiLookUpEdit, Me.IsTransfferdCHK, Me.BelongToCMB})
        Me.CheckGrid.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CheckGrid.Size = New System.Drawing.Size(942, 329)
        Me.CheckGrid.TabIndex = 73
        Me.CheckGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.CheckView})
        '
        'CheckView
        '
        Me.CheckView.Appearance.HeaderPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CheckView.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.CheckView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.colOwner, Me.DateCol, Me.GridColumn3, Me.GridColumn5, Me.GridColumn6, Me.ColSerial, Me.ColSayadiCode, Me.ColSayadiStatus, Me.ColIsTransfferd})
        Me.CheckView.DetailHeight = 431
        Me.CheckView.FixedLineWidth = 3
        Me.CheckView.GridControl = Me.CheckGrid
        Me.CheckView.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(DevExpress.Data.SummaryItemType.Sum, "mount", Me.GridColumn6, "C")})
        Me.CheckView.Name = "CheckView"
        Me.CheckView.OptionsCustomization.AllowFilter = False
        Me.CheckView.OptionsCustomization.AllowGroup = False
        Me.CheckView.OptionsCustomization.AllowSort = False
        Me.CheckView.OptionsFilter.AllowColumnMRUFilterList = False
        Me.CheckView.OptionsFilter.AllowMRUFilterList = False
        Me.CheckView.OptionsMenu.EnableColumnMenu = False
        Me.CheckView.OptionsMenu.EnableFooterMenu = False
        Me.CheckView.OptionsMenu.EnableGroupPanelMenu = False
        Me.CheckView.OptionsNavigation.AutoMoveRowFocus = False
        Me.CheckView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.CheckView.OptionsView.ShowGroupPanel = False
        Me.CheckView.PaintStyleName = "Skin"
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn1.Caption = "شرح"
        Me.GridColumn1.FieldName = "Comment"
        Me.GridColumn1.MinWidth = 24
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 2
        Me.GridColumn1.Width = 123
        '
        'colOwner
        '
        Me.colOwner.AppearanceHeader.Options.UseTextOptions = True
        Me.colOwner.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.colOwner.Caption = "متعلق به"
        Me.colOwner.ColumnEdit = Me.BelongToCMB
        Me.colOwner.FieldName = "Owner"
        Me.colOwner.MinWidth = 25
        Me.colOwner.Name = "colOwner"
        Me.colOwner.Visible = True
        Me.colOwner.VisibleIndex = 0
        Me.colOwner.Width = 105
        '
        'BelongToCMB
        '
        Me.BelongToCMB.AutoHeight = False
        Me.BelongToCMB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BelongToCMB.Name = "BelongToCMB"
        Me.BelongToCMB.NullText = ""
        Me.BelongToCMB.PopupView = Me.RepositoryItemGridLookUpEdit1View
        '
        'RepositoryItemGridLookUpEdit1View
        '
        Me.RepositoryItemGridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.RepositoryItemGridLookUpEdit1View.Name = "RepositoryItemGridLookUpEdit1View"
        Me.RepositoryItemGridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.RepositoryItemGridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'DateCol
        '
        Me.DateCol.AppearanceCell.Options.UseTextOptions = True
        Me.DateCol.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.DateCol.AppearanceHeader.Options.UseTextOptions = True
        Me.DateCol.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.DateCol.Caption = "تاریخ"
        Me.DateCol.ColumnEdit = Me.GridDateEditor
        Me.DateCol.FieldName = "CheckDate"
        Me.DateCol.MinWidth = 24
        Me.DateCol.Name = "DateCol"
        Me.DateCol.Visible = True
        Me.DateCol.VisibleIndex = 3
        Me.DateCol.Width = 105
        '
        'GridDateEditor
        '
        Me.GridDateEditor.AutoHeight = False
        Me.GridDateEditor.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Custom
        Me.GridDateEditor.Name = "GridDateEditor"
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn3.Caption = "بانک"
        Me.GridColumn3.ColumnEdit = Me.BankListCmb
        Me.GridColumn3.FieldName = "BankName"
        Me.GridColumn3.MinWidth = 24
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.Visible = True
        Me.GridColumn3.VisibleIndex = 5
        Me.GridColumn3.Width = 116
        '
        'BankListCmb
        '
        Me.BankListCmb.AutoHeight = False
        Me.BankListCmb.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BankListCmb.Name = "BankListCmb"
        '
        'GridColumn5
        '
        Me.GridColumn5.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn5.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn5.Caption = "شماره حساب"
        Me.GridColumn5.FieldName = "AccountNo"
        Me.GridColumn5.MinWidth = 24
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Visible = True
        Me.GridColumn5.VisibleIndex = 6
        Me.GridColumn5.Width = 114
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridColumn6.Caption = "مبلغ"
        Me.GridColumn6.ColumnEdit = Me.GridAmountEditor
        Me.GridColumn6.DisplayFormat.FormatString = "c"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.FieldName = "Ammount"
        Me.GridColumn6.MinWidth = 24
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.Visible = True
        Me.GridColumn6.VisibleIndex = 4
        Me.GridColumn6.Width = 121
        '
        'GridAmountEditor
        '
        Me.GridAmountEditor.AutoHeight = False
        Me.GridAmountEditor.Mask.EditMask = "c"
        Me.GridAmountEditor.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.GridAmountEditor.Name = "GridAmountEditor"
        '
        'ColSerial
        '
        Me.ColSerial.AppearanceCell.Options.UseTextOptions = True
        Me.ColSerial.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColSerial.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSerial.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSerial.Caption = "سریال"
        Me.ColSerial.ColumnEdit = Me.GridSerialEditor
        Me.ColSerial.FieldName = "CheckSerial"
        Me.ColSerial.MinWidth = 24
        Me.ColSerial.Name = "ColSerial"
        Me.ColSerial.Visible = True
        Me.ColSerial.VisibleIndex = 1
        Me.ColSerial.Width = 109
        '
        'GridSerialEditor
        '
        Me.GridSerialEditor.AutoHeight = False
        Me.GridSerialEditor.Mask.EditMask = "f0"
        Me.GridSerialEditor.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.GridSerialEditor.Name = "GridSerialEditor"
        '
        'ColSayadiCode
        '
        Me.ColSayadiCode.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSayadiCode.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSayadiCode.Caption = "شناسه صیادی"
        Me.ColSayadiCode.FieldName = "SayadiCode"
        Me.ColSayadiCode.MinWidth = 25
        Me.ColSayadiCode.Name = "ColSayadiCode"
        Me.ColSayadiCode.Width = 124
        '
        'ColSayadiStatus
        '
        Me.ColSayadiStatus.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSayadiStatus.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSayadiStatus.Caption = "به حساب بانک"
        Me.ColSayadiStatus.ColumnEdit = Me.SayadiLookUpEdit
        Me.ColSayadiStatus.FieldName = "BeHesabBank"
        Me.ColSayadiStatus.MinWidth = 25
        Me.ColSayadiStatus.Name = "ColSayadiStatus"
        Me.ColSayadiStatus.Visible = True
        Me.ColSayadiStatus.VisibleIndex = 7
        Me.ColSayadiStatus.Width = 127
        '
        'SayadiLookUpEdit
        '
        Me.SayadiLookUpEdit.AutoHeight = False
        Me.SayadiLookUpEdit.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SayadiLookUpEdit.Name = "SayadiLookUpEdit"
        Me.SayadiLookUpEdit.NullText = ""
        '
        'ColIsTransfferd
        '
        Me.ColIsTransfferd.Caption = "چک شخص ثالث"
        Me.ColIsTransfferd.ColumnEdit = Me.IsTransfferdCHK
        Me.ColIsTransfferd.FieldName = "IsTransferred"
        Me.ColIsTransfferd.MinWidth = 25
        Me.ColIsTransfferd.Name = "ColIsTransfferd"
        Me.ColIsTransfferd.Width = 105
        '
        'IsTransfferdCHK
        '
        Me.IsTransfferdCHK.AutoHeight = False
        Me.IsTransfferdCHK.Name = "IsTransfferdCHK"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.SplitterItem1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(966, 530)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.CheckGrid
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(946, 333)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.PartnerGrid
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 348)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(946, 131)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.btnSave
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 479)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(946, 31)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(0, 333)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(946, 15)
        '
        'CheckInBankListDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "CheckInBankListDoc"
        Me.Size = New System.Drawing.Size(966, 530)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.PartnerGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PartnerView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoeinPartnerCMB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PartnerCMB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BelongToCMB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemGridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDateEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BankListCmb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAmountEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSerialEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SayadiLookUpEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IsTransfferdCHK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents CheckGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents CheckView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOwner As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BelongToCMB As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DateCol As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridDateEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BankListCmb As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridAmountEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ColSerial As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridSerialEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents ColSayadiCode As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColSayadiStatus As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents SayadiLookUpEdit As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents ColIsTransfferd As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents IsTransfferdCHK As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PartnerGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents PartnerView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents colPartner As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PartnerCMB As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colMoein As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents MoeinPartnerCMB As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitterItem1 As DevExpress.XtraLayout.SplitterItem

End Class
