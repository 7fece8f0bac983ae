<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocPassGhestIn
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocPassGhestIn))
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.CurrencyRateEditCtrl1 = New CurrencyRateEditCtrl()
        Me.DateBox = New PelvaVel.DateBoxPro()
        Me.NumCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.PosCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.SMSActivatedCHK = New System.Windows.Forms.CheckBox()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.DateCol = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridDateEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridSerialEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridAmountEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.BankListCmb = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.GridMiladiDateEditor = New DevExpress.XtraEditors.Repository.RepositoryItemDateEdit()
        Me.PrintActivateChk = New System.Windows.Forms.CheckBox()
        Me.EditDocBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.CurrencyChangeBottonBankAmount = New CurrencyChangeBottonCtrl()
        Me.BankAmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.CurrencyChangeBottonCtrl1 = New CurrencyChangeBottonCtrl()
        Me.BanksNameCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.NumberBox = New DevExpress.XtraEditors.TextEdit()
        Me.CurrencyChangeBottonCashAmount = New CurrencyChangeBottonCtrl()
        Me.CashAmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.StrCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.SurchargeAmounBox = New DevExpress.XtraEditors.TextEdit()
        Me.TotalGhestAmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.CurrencyChangeBottonFactorTotalAmount = New CurrencyChangeBottonCtrl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.CurBtnTotalLoanLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CurBtnCashLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.HeaderVoucherLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.StrCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BanksNameLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumberLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CurBtnBankLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EditVoucherBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GridLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CurBtnPenaltyLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PrintActivateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SMSActivatedLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CashAmountLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TotalGhestAmountLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SurchargeAmounLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BankAmountLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SaveBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CancelBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MenuStrip1 = New CustomMenuStrip()
        Me.عملیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectPrintLayoutM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLayoutsManagerM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.عملیاتToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ستفادهازسیستمسندپیشرفتهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.PosCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridDateEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridSerialEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAmountEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BankListCmb, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMiladiDateEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMiladiDateEditor.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BankAmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksNameCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CashAmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SurchargeAmounBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalGhestAmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurBtnTotalLoanLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurBtnCashLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HeaderVoucherLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksNameLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurBtnBankLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EditVoucherBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CurBtnPenaltyLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintActivateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SMSActivatedLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CashAmountLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalGhestAmountLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SurchargeAmounLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BankAmountLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CancelBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'CurrencyRateEditCtrl1
        '
        Me.CurrencyRateEditCtrl1.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyRateEditCtrl1.CurrencyBaseRate1 = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyRateEditCtrl1.CurrencyBaseRate2 = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyRateEditCtrl1.CurrencyBaseRate3 = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyRateEditCtrl1.CurrencyPart2Rate1 = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyRateEditCtrl1.CurrencyPart2Rate2 = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyRateEditCtrl1.CurrencyPart2Rate3 = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyRateEditCtrl1.Editable = True
        resources.ApplyResources(Me.CurrencyRateEditCtrl1, "CurrencyRateEditCtrl1")
        Me.CurrencyRateEditCtrl1.Name = "CurrencyRateEditCtrl1"
        Me.CurrencyRateEditCtrl1.TabStop = False
        '
        'DateBox
        '
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.MonthDayYear
        Me.DateBox.Editable = True
        Me.DateBox.EditValue = "1390/10/29"
        Me.DateBox.MiladiDate = New Date(2012, 1, 19, 0, 0, 0, 0)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ShamsiDate = "1390/10/29"
        '
        'NumCodeBox
        '
        resources.ApplyResources(Me.NumCodeBox, "NumCodeBox")
        Me.NumCodeBox.EnterMoveNextControl = True
        Me.NumCodeBox.Name = "NumCodeBox"
        Me.NumCodeBox.Properties.Mask.EditMask = resources.GetString("NumCodeBox.Properties.Mask.EditMask")
        Me.NumCodeBox.Properties.Mask.MaskType = CType(resources.GetObject("NumCodeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NumCodeBox.StyleController = Me.LayoutControl1
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.PosCHK)
        Me.LayoutControl1.Controls.Add(Me.SMSActivatedCHK)
        Me.LayoutControl1.Controls.Add(Me.GridControl1)
        Me.LayoutControl1.Controls.Add(Me.PrintActivateChk)
        Me.LayoutControl1.Controls.Add(Me.EditDocBTN)
        Me.LayoutControl1.Controls.Add(Me.CancelBtn)
        Me.LayoutControl1.Controls.Add(Me.SabtBtn)
        Me.LayoutControl1.Controls.Add(Me.CurrencyChangeBottonBankAmount)
        Me.LayoutControl1.Controls.Add(Me.CurrencyChangeBottonCtrl1)
        Me.LayoutControl1.Controls.Add(Me.BanksNameCMB)
        Me.LayoutControl1.Controls.Add(Me.NumberBox)
        Me.LayoutControl1.Controls.Add(Me.BankAmountBox)
        Me.LayoutControl1.Controls.Add(Me.CurrencyChangeBottonCashAmount)
        Me.LayoutControl1.Controls.Add(Me.StrCodeBox)
        Me.LayoutControl1.Controls.Add(Me.DateBox)
        Me.LayoutControl1.Controls.Add(Me.CommentBox)
        Me.LayoutControl1.Controls.Add(Me.NumCodeBox)
        Me.LayoutControl1.Controls.Add(Me.SurchargeAmounBox)
        Me.LayoutControl1.Controls.Add(Me.TotalGhestAmountBox)
        Me.LayoutControl1.Controls.Add(Me.CurrencyChangeBottonFactorTotalAmount)
        Me.LayoutControl1.Controls.Add(Me.CashAmountBox)
        resources.ApplyResources(Me.LayoutControl1, "LayoutControl1")
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(997, 248, 812, 500))
        Me.LayoutControl1.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        '
        'PosCHK
        '
        resources.ApplyResources(Me.PosCHK, "PosCHK")
        Me.PosCHK.Name = "PosCHK"
        Me.PosCHK.Properties.Caption = resources.GetString("PosCHK.Properties.Caption")
        Me.PosCHK.StyleController = Me.LayoutControl1
        '
        'SMSActivatedCHK
        '
        resources.ApplyResources(Me.SMSActivatedCHK, "SMSActivatedCHK")
        Me.SMSActivatedCHK.BackColor = System.Drawing.Color.Transparent
        Me.SMSActivatedCHK.Name = "SMSActivatedCHK"
        Me.SMSActivatedCHK.UseVisualStyleBackColor = False
        '
        'GridControl1
        '
        resources.ApplyResources(Me.GridControl1, "GridControl1")
        Me.GridControl1.EmbeddedNavigator.Margin = CType(resources.GetObject("GridControl1.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.BankListCmb, Me.GridDateEditor, Me.GridSerialEditor, Me.GridAmountEditor, Me.GridMiladiDateEditor})
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.BackColor = CType(resources.GetObject("GridView1.Appearance.HeaderPanel.BackColor"), System.Drawing.Color)
        Me.GridView1.Appearance.HeaderPanel.Options.UseBackColor = True
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.DateCol, Me.GridColumn4, Me.GridColumn6, Me.GridColumn3, Me.GridColumn5, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9})
        Me.GridView1.DetailHeight = 330
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.GroupSummary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridGroupSummaryItem(CType(resources.GetObject("GridView1.GroupSummary"), DevExpress.Data.SummaryItemType), resources.GetString("GridView1.GroupSummary1"), Me.GridColumn6, resources.GetString("GridView1.GroupSummary2"))})
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowGroup = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsFilter.AllowColumnMRUFilterList = False
        Me.GridView1.OptionsFilter.AllowMRUFilterList = False
        Me.GridView1.OptionsMenu.EnableColumnMenu = False
        Me.GridView1.OptionsMenu.EnableFooterMenu = False
        Me.GridView1.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView1.OptionsNavigation.AutoMoveRowFocus = False
        Me.GridView1.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Top
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.PaintStyleName = "Skin"
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn1, "GridColumn1")
        Me.GridColumn1.FieldName = "Comment"
        Me.GridColumn1.MinWidth = 17
        Me.GridColumn1.Name = "GridColumn1"
        '
        'DateCol
        '
        Me.DateCol.AppearanceCell.Options.UseTextOptions = True
        Me.DateCol.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.DateCol.AppearanceHeader.Options.UseTextOptions = True
        Me.DateCol.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.DateCol, "DateCol")
        Me.DateCol.ColumnEdit = Me.GridDateEditor
        Me.DateCol.DisplayFormat.FormatString = "d"
        Me.DateCol.DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
        Me.DateCol.FieldName = "GhestDate"
        Me.DateCol.MinWidth = 17
        Me.DateCol.Name = "DateCol"
        Me.DateCol.OptionsColumn.AllowEdit = False
        Me.DateCol.OptionsColumn.AllowFocus = False
        '
        'GridDateEditor
        '
        resources.ApplyResources(Me.GridDateEditor, "GridDateEditor")
        Me.GridDateEditor.Mask.MaskType = CType(resources.GetObject("GridDateEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GridDateEditor.Name = "GridDateEditor"
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn4, "GridColumn4")
        Me.GridColumn4.ColumnEdit = Me.GridSerialEditor
        Me.GridColumn4.FieldName = "GhestSerial"
        Me.GridColumn4.MinWidth = 17
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.OptionsColumn.AllowEdit = False
        Me.GridColumn4.OptionsColumn.AllowFocus = False
        '
        'GridSerialEditor
        '
        resources.ApplyResources(Me.GridSerialEditor, "GridSerialEditor")
        Me.GridSerialEditor.Mask.EditMask = resources.GetString("GridSerialEditor.Mask.EditMask")
        Me.GridSerialEditor.Mask.MaskType = CType(resources.GetObject("GridSerialEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GridSerialEditor.Name = "GridSerialEditor"
        '
        'GridColumn6
        '
        Me.GridColumn6.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn6, "GridColumn6")
        Me.GridColumn6.ColumnEdit = Me.GridAmountEditor
        Me.GridColumn6.DisplayFormat.FormatString = "c"
        Me.GridColumn6.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn6.FieldName = "Ammount"
        Me.GridColumn6.MinWidth = 17
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowEdit = False
        Me.GridColumn6.OptionsColumn.AllowFocus = False
        '
        'GridAmountEditor
        '
        resources.ApplyResources(Me.GridAmountEditor, "GridAmountEditor")
        Me.GridAmountEditor.Mask.EditMask = resources.GetString("GridAmountEditor.Mask.EditMask")
        Me.GridAmountEditor.Mask.MaskType = CType(resources.GetObject("GridAmountEditor.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GridAmountEditor.Name = "GridAmountEditor"
        '
        'GridColumn3
        '
        resources.ApplyResources(Me.GridColumn3, "GridColumn3")
        Me.GridColumn3.FieldName = "LinkedTo"
        Me.GridColumn3.MinWidth = 23
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowEdit = False
        Me.GridColumn3.OptionsColumn.AllowFocus = False
        '
        'GridColumn5
        '
        resources.ApplyResources(Me.GridColumn5, "GridColumn5")
        Me.GridColumn5.FieldName = "LateDay"
        Me.GridColumn5.MinWidth = 23
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.OptionsColumn.AllowEdit = False
        Me.GridColumn5.OptionsColumn.AllowFocus = False
        '
        'GridColumn7
        '
        resources.ApplyResources(Me.GridColumn7, "GridColumn7")
        Me.GridColumn7.FieldName = "BenefitPer"
        Me.GridColumn7.MinWidth = 23
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowEdit = False
        Me.GridColumn7.OptionsColumn.AllowFocus = False
        '
        'GridColumn8
        '
        resources.ApplyResources(Me.GridColumn8, "GridColumn8")
        Me.GridColumn8.DisplayFormat.FormatString = "c"
        Me.GridColumn8.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.GridColumn8.FieldName = "Surcharge"
        Me.GridColumn8.MinWidth = 23
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowEdit = False
        Me.GridColumn8.OptionsColumn.AllowFocus = False
        '
        'GridColumn9
        '
        resources.ApplyResources(Me.GridColumn9, "GridColumn9")
        Me.GridColumn9.FieldName = "DetailCode"
        Me.GridColumn9.MinWidth = 23
        Me.GridColumn9.Name = "GridColumn9"
        '
        'BankListCmb
        '
        resources.ApplyResources(Me.BankListCmb, "BankListCmb")
        Me.BankListCmb.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("BankListCmb.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.BankListCmb.Name = "BankListCmb"
        '
        'GridMiladiDateEditor
        '
        resources.ApplyResources(Me.GridMiladiDateEditor, "GridMiladiDateEditor")
        Me.GridMiladiDateEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GridMiladiDateEditor.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GridMiladiDateEditor.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.GridMiladiDateEditor.Name = "GridMiladiDateEditor"
        '
        'PrintActivateChk
        '
        resources.ApplyResources(Me.PrintActivateChk, "PrintActivateChk")
        Me.PrintActivateChk.BackColor = System.Drawing.Color.Transparent
        Me.PrintActivateChk.Name = "PrintActivateChk"
        Me.PrintActivateChk.UseVisualStyleBackColor = False
        '
        'EditDocBTN
        '
        resources.ApplyResources(Me.EditDocBTN, "EditDocBTN")
        Me.EditDocBTN.ImageOptions.Image = CType(resources.GetObject("EditDocBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.EditDocBTN.Name = "EditDocBTN"
        Me.EditDocBTN.StyleController = Me.LayoutControl1
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = My.Resources.Resources._exit
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.StyleController = Me.LayoutControl1
        '
        'SabtBtn
        '
        resources.ApplyResources(Me.SabtBtn, "SabtBtn")
        Me.SabtBtn.ImageOptions.Image = My.Resources.Resources.save_share
        Me.SabtBtn.Name = "SabtBtn"
        Me.SabtBtn.StyleController = Me.LayoutControl1
        '
        'CurrencyChangeBottonBankAmount
        '
        Me.CurrencyChangeBottonBankAmount.AmountBox = Me.BankAmountBox
        Me.CurrencyChangeBottonBankAmount.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyChangeBottonBankAmount.CurrencyRateControl = Me.CurrencyRateEditCtrl1
        resources.ApplyResources(Me.CurrencyChangeBottonBankAmount, "CurrencyChangeBottonBankAmount")
        Me.CurrencyChangeBottonBankAmount.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyChangeBottonBankAmount.Name = "CurrencyChangeBottonBankAmount"
        '
        'BankAmountBox
        '
        resources.ApplyResources(Me.BankAmountBox, "BankAmountBox")
        Me.BankAmountBox.EnterMoveNextControl = True
        Me.BankAmountBox.Name = "BankAmountBox"
        Me.BankAmountBox.Properties.Appearance.BackColor = CType(resources.GetObject("BankAmountBox.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.BankAmountBox.Properties.Appearance.ForeColor = CType(resources.GetObject("BankAmountBox.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.BankAmountBox.Properties.Appearance.Options.UseBackColor = True
        Me.BankAmountBox.Properties.Appearance.Options.UseForeColor = True
        Me.BankAmountBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.BankAmountBox.Properties.Mask.EditMask = resources.GetString("BankAmountBox.Properties.Mask.EditMask")
        Me.BankAmountBox.Properties.Mask.MaskType = CType(resources.GetObject("BankAmountBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.BankAmountBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("BankAmountBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.BankAmountBox.StyleController = Me.LayoutControl1
        '
        'CurrencyChangeBottonCtrl1
        '
        Me.CurrencyChangeBottonCtrl1.AmountBox = Nothing
        resources.ApplyResources(Me.CurrencyChangeBottonCtrl1, "CurrencyChangeBottonCtrl1")
        Me.CurrencyChangeBottonCtrl1.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = Nothing
        Me.CurrencyChangeBottonCtrl1.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyChangeBottonCtrl1.Name = "CurrencyChangeBottonCtrl1"
        '
        'BanksNameCMB
        '
        resources.ApplyResources(Me.BanksNameCMB, "BanksNameCMB")
        Me.BanksNameCMB.EnterMoveNextControl = True
        Me.BanksNameCMB.Name = "BanksNameCMB"
        Me.BanksNameCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.BanksNameCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.BanksNameCMB.Properties.AutoSearchColumnIndex = 1
        Me.BanksNameCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("BanksNameCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.BanksNameCMB.Properties.DisplayMember = "Title"
        Me.BanksNameCMB.Properties.HeaderClickMode = DevExpress.XtraEditors.Controls.HeaderClickMode.AutoSearch
        Me.BanksNameCMB.Properties.NullText = resources.GetString("BanksNameCMB.Properties.NullText")
        Me.BanksNameCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.BanksNameCMB.Properties.ValueMember = "AccountSysCode"
        Me.BanksNameCMB.StyleController = Me.LayoutControl1
        '
        'NumberBox
        '
        resources.ApplyResources(Me.NumberBox, "NumberBox")
        Me.NumberBox.EnterMoveNextControl = True
        Me.NumberBox.Name = "NumberBox"
        Me.NumberBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("NumberBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.NumberBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("NumberBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.NumberBox.StyleController = Me.LayoutControl1
        '
        'CurrencyChangeBottonCashAmount
        '
        Me.CurrencyChangeBottonCashAmount.AmountBox = Me.CashAmountBox
        Me.CurrencyChangeBottonCashAmount.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyChangeBottonCashAmount.CurrencyRateControl = Me.CurrencyRateEditCtrl1
        resources.ApplyResources(Me.CurrencyChangeBottonCashAmount, "CurrencyChangeBottonCashAmount")
        Me.CurrencyChangeBottonCashAmount.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyChangeBottonCashAmount.Name = "CurrencyChangeBottonCashAmount"
        '
        'CashAmountBox
        '
        resources.ApplyResources(Me.CashAmountBox, "CashAmountBox")
        Me.CashAmountBox.EnterMoveNextControl = True
        Me.CashAmountBox.Name = "CashAmountBox"
        Me.CashAmountBox.Properties.Appearance.BackColor = CType(resources.GetObject("CashAmountBox.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.CashAmountBox.Properties.Appearance.ForeColor = CType(resources.GetObject("CashAmountBox.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CashAmountBox.Properties.Appearance.Options.UseBackColor = True
        Me.CashAmountBox.Properties.Appearance.Options.UseForeColor = True
        Me.CashAmountBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.CashAmountBox.Properties.Mask.EditMask = resources.GetString("CashAmountBox.Properties.Mask.EditMask")
        Me.CashAmountBox.Properties.Mask.MaskType = CType(resources.GetObject("CashAmountBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.CashAmountBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("CashAmountBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.CashAmountBox.StyleController = Me.LayoutControl1
        '
        'StrCodeBox
        '
        resources.ApplyResources(Me.StrCodeBox, "StrCodeBox")
        Me.StrCodeBox.EnterMoveNextControl = True
        Me.StrCodeBox.Name = "StrCodeBox"
        Me.StrCodeBox.Properties.MaxLength = 13
        Me.StrCodeBox.StyleController = Me.LayoutControl1
        '
        'CommentBox
        '
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.CommentBox.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CommentBox.Properties.NullText = resources.GetString("CommentBox.Properties.NullText")
        Me.CommentBox.StyleController = Me.LayoutControl1
        '
        'SurchargeAmounBox
        '
        resources.ApplyResources(Me.SurchargeAmounBox, "SurchargeAmounBox")
        Me.SurchargeAmounBox.EnterMoveNextControl = True
        Me.SurchargeAmounBox.Name = "SurchargeAmounBox"
        Me.SurchargeAmounBox.Properties.Appearance.BackColor = CType(resources.GetObject("SurchargeAmounBox.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.SurchargeAmounBox.Properties.Appearance.ForeColor = CType(resources.GetObject("SurchargeAmounBox.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.SurchargeAmounBox.Properties.Appearance.Options.UseBackColor = True
        Me.SurchargeAmounBox.Properties.Appearance.Options.UseForeColor = True
        Me.SurchargeAmounBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.SurchargeAmounBox.Properties.Mask.EditMask = resources.GetString("SurchargeAmounBox.Properties.Mask.EditMask")
        Me.SurchargeAmounBox.Properties.Mask.MaskType = CType(resources.GetObject("SurchargeAmounBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.SurchargeAmounBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("SurchargeAmounBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.SurchargeAmounBox.StyleController = Me.LayoutControl1
        '
        'TotalGhestAmountBox
        '
        resources.ApplyResources(Me.TotalGhestAmountBox, "TotalGhestAmountBox")
        Me.TotalGhestAmountBox.EnterMoveNextControl = True
        Me.TotalGhestAmountBox.Name = "TotalGhestAmountBox"
        Me.TotalGhestAmountBox.Properties.Appearance.BackColor = CType(resources.GetObject("TotalGhestAmountBox.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.TotalGhestAmountBox.Properties.Appearance.ForeColor = CType(resources.GetObject("TotalGhestAmountBox.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.TotalGhestAmountBox.Properties.Appearance.Options.UseBackColor = True
        Me.TotalGhestAmountBox.Properties.Appearance.Options.UseForeColor = True
        Me.TotalGhestAmountBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.TotalGhestAmountBox.Properties.Mask.EditMask = resources.GetString("TotalGhestAmountBox.Properties.Mask.EditMask")
        Me.TotalGhestAmountBox.Properties.Mask.MaskType = CType(resources.GetObject("TotalGhestAmountBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.TotalGhestAmountBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("TotalGhestAmountBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.TotalGhestAmountBox.Properties.ReadOnly = True
        Me.TotalGhestAmountBox.StyleController = Me.LayoutControl1
        '
        'CurrencyChangeBottonFactorTotalAmount
        '
        Me.CurrencyChangeBottonFactorTotalAmount.AmountBox = Me.TotalGhestAmountBox
        resources.ApplyResources(Me.CurrencyChangeBottonFactorTotalAmount, "CurrencyChangeBottonFactorTotalAmount")
        Me.CurrencyChangeBottonFactorTotalAmount.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyChangeBottonFactorTotalAmount.CurrencyRateControl = Me.CurrencyRateEditCtrl1
        Me.CurrencyChangeBottonFactorTotalAmount.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyChangeBottonFactorTotalAmount.Name = "CurrencyChangeBottonFactorTotalAmount"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.CurBtnTotalLoanLay, Me.CurBtnCashLay, Me.HeaderVoucherLay, Me.BanksNameLay, Me.NumberLay, Me.CurBtnBankLay, Me.EditVoucherBtnLay, Me.GridLay, Me.CurBtnPenaltyLay, Me.PrintActivateLay, Me.SMSActivatedLay, Me.CashAmountLay, Me.TotalGhestAmountLay, Me.SurchargeAmounLay, Me.BankAmountLay, Me.SaveBtnLay, Me.CancelBtnLay, Me.LayoutControlItem1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(681, 539)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'CurBtnTotalLoanLay
        '
        Me.CurBtnTotalLoanLay.Control = Me.CurrencyChangeBottonFactorTotalAmount
        Me.CurBtnTotalLoanLay.Location = New System.Drawing.Point(635, 100)
        Me.CurBtnTotalLoanLay.Name = "CurBtnTotalLoanLay"
        Me.CurBtnTotalLoanLay.Size = New System.Drawing.Size(26, 26)
        Me.CurBtnTotalLoanLay.TextSize = New System.Drawing.Size(0, 0)
        Me.CurBtnTotalLoanLay.TextVisible = False
        '
        'CurBtnCashLay
        '
        Me.CurBtnCashLay.Control = Me.CurrencyChangeBottonCashAmount
        Me.CurBtnCashLay.Location = New System.Drawing.Point(299, 100)
        Me.CurBtnCashLay.Name = "CurBtnCashLay"
        Me.CurBtnCashLay.Size = New System.Drawing.Size(24, 26)
        Me.CurBtnCashLay.TextSize = New System.Drawing.Size(0, 0)
        Me.CurBtnCashLay.TextVisible = False
        '
        'HeaderVoucherLay
        '
        Me.HeaderVoucherLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.StrCodeLay, Me.CommentLay, Me.DateLay, Me.NumCodeLay})
        Me.HeaderVoucherLay.Location = New System.Drawing.Point(0, 0)
        Me.HeaderVoucherLay.Name = "HeaderVoucherLay"
        Me.HeaderVoucherLay.Size = New System.Drawing.Size(661, 100)
        resources.ApplyResources(Me.HeaderVoucherLay, "HeaderVoucherLay")
        Me.HeaderVoucherLay.TextLocation = DevExpress.Utils.Locations.Default
        '
        'StrCodeLay
        '
        Me.StrCodeLay.Control = Me.StrCodeBox
        Me.StrCodeLay.Location = New System.Drawing.Point(232, 26)
        Me.StrCodeLay.Name = "StrCodeLay"
        Me.StrCodeLay.Size = New System.Drawing.Size(405, 26)
        resources.ApplyResources(Me.StrCodeLay, "StrCodeLay")
        Me.StrCodeLay.TextSize = New System.Drawing.Size(94, 17)
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(232, 0)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(405, 26)
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.TextSize = New System.Drawing.Size(94, 17)
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.Location = New System.Drawing.Point(0, 0)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(232, 26)
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.TextSize = New System.Drawing.Size(94, 17)
        '
        'NumCodeLay
        '
        Me.NumCodeLay.Control = Me.NumCodeBox
        Me.NumCodeLay.Location = New System.Drawing.Point(0, 26)
        Me.NumCodeLay.Name = "NumCodeLay"
        Me.NumCodeLay.Size = New System.Drawing.Size(232, 26)
        resources.ApplyResources(Me.NumCodeLay, "NumCodeLay")
        Me.NumCodeLay.TextSize = New System.Drawing.Size(94, 17)
        '
        'BanksNameLay
        '
        Me.BanksNameLay.Control = Me.BanksNameCMB
        Me.BanksNameLay.Location = New System.Drawing.Point(0, 152)
        Me.BanksNameLay.Name = "BanksNameLay"
        Me.BanksNameLay.Size = New System.Drawing.Size(661, 26)
        resources.ApplyResources(Me.BanksNameLay, "BanksNameLay")
        Me.BanksNameLay.TextSize = New System.Drawing.Size(94, 17)
        '
        'NumberLay
        '
        Me.NumberLay.Control = Me.NumberBox
        Me.NumberLay.Location = New System.Drawing.Point(318, 178)
        Me.NumberLay.Name = "NumberLay"
        Me.NumberLay.Size = New System.Drawing.Size(343, 26)
        resources.ApplyResources(Me.NumberLay, "NumberLay")
        Me.NumberLay.TextSize = New System.Drawing.Size(94, 17)
        '
        'CurBtnBankLay
        '
        Me.CurBtnBankLay.Control = Me.CurrencyChangeBottonBankAmount
        Me.CurBtnBankLay.Location = New System.Drawing.Point(294, 178)
        Me.CurBtnBankLay.Name = "CurBtnBankLay"
        Me.CurBtnBankLay.Size = New System.Drawing.Size(24, 26)
        Me.CurBtnBankLay.TextSize = New System.Drawing.Size(0, 0)
        Me.CurBtnBankLay.TextVisible = False
        '
        'EditVoucherBtnLay
        '
        Me.EditVoucherBtnLay.Control = Me.EditDocBTN
        Me.EditVoucherBtnLay.Location = New System.Drawing.Point(0, 204)
        Me.EditVoucherBtnLay.Name = "EditVoucherBtnLay"
        Me.EditVoucherBtnLay.Size = New System.Drawing.Size(661, 40)
        Me.EditVoucherBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.EditVoucherBtnLay.TextVisible = False
        '
        'GridLay
        '
        Me.GridLay.Control = Me.GridControl1
        Me.GridLay.Location = New System.Drawing.Point(0, 244)
        Me.GridLay.Name = "GridLay"
        Me.GridLay.Size = New System.Drawing.Size(661, 235)
        Me.GridLay.TextSize = New System.Drawing.Size(0, 0)
        Me.GridLay.TextVisible = False
        '
        'CurBtnPenaltyLay
        '
        Me.CurBtnPenaltyLay.Control = Me.CurrencyChangeBottonCtrl1
        Me.CurBtnPenaltyLay.Location = New System.Drawing.Point(635, 126)
        Me.CurBtnPenaltyLay.Name = "CurBtnPenaltyLay"
        Me.CurBtnPenaltyLay.Size = New System.Drawing.Size(26, 26)
        Me.CurBtnPenaltyLay.TextSize = New System.Drawing.Size(0, 0)
        Me.CurBtnPenaltyLay.TextVisible = False
        '
        'PrintActivateLay
        '
        Me.PrintActivateLay.Control = Me.PrintActivateChk
        Me.PrintActivateLay.Location = New System.Drawing.Point(440, 479)
        Me.PrintActivateLay.Name = "PrintActivateLay"
        Me.PrintActivateLay.Size = New System.Drawing.Size(95, 40)
        Me.PrintActivateLay.TextSize = New System.Drawing.Size(0, 0)
        Me.PrintActivateLay.TextVisible = False
        '
        'SMSActivatedLay
        '
        Me.SMSActivatedLay.Control = Me.SMSActivatedCHK
        Me.SMSActivatedLay.Location = New System.Drawing.Point(305, 479)
        Me.SMSActivatedLay.Name = "SMSActivatedLay"
        Me.SMSActivatedLay.Size = New System.Drawing.Size(135, 40)
        Me.SMSActivatedLay.TextSize = New System.Drawing.Size(0, 0)
        Me.SMSActivatedLay.TextVisible = False
        '
        'CashAmountLay
        '
        Me.CashAmountLay.Control = Me.CashAmountBox
        Me.CashAmountLay.Location = New System.Drawing.Point(0, 100)
        Me.CashAmountLay.Name = "CashAmountLay"
        Me.CashAmountLay.Size = New System.Drawing.Size(299, 26)
        resources.ApplyResources(Me.CashAmountLay, "CashAmountLay")
        Me.CashAmountLay.TextSize = New System.Drawing.Size(94, 17)
        '
        'TotalGhestAmountLay
        '
        Me.TotalGhestAmountLay.Control = Me.TotalGhestAmountBox
        Me.TotalGhestAmountLay.Location = New System.Drawing.Point(323, 100)
        Me.TotalGhestAmountLay.Name = "TotalGhestAmountLay"
        Me.TotalGhestAmountLay.Size = New System.Drawing.Size(312, 26)
        resources.ApplyResources(Me.TotalGhestAmountLay, "TotalGhestAmountLay")
        Me.TotalGhestAmountLay.TextSize = New System.Drawing.Size(94, 17)
        '
        'SurchargeAmounLay
        '
        Me.SurchargeAmounLay.Control = Me.SurchargeAmounBox
        Me.SurchargeAmounLay.Location = New System.Drawing.Point(0, 126)
        Me.SurchargeAmounLay.Name = "SurchargeAmounLay"
        Me.SurchargeAmounLay.Size = New System.Drawing.Size(635, 26)
        resources.ApplyResources(Me.SurchargeAmounLay, "SurchargeAmounLay")
        Me.SurchargeAmounLay.TextSize = New System.Drawing.Size(94, 17)
        '
        'BankAmountLay
        '
        Me.BankAmountLay.Control = Me.BankAmountBox
        Me.BankAmountLay.Location = New System.Drawing.Point(0, 178)
        Me.BankAmountLay.Name = "BankAmountLay"
        Me.BankAmountLay.Size = New System.Drawing.Size(294, 26)
        resources.ApplyResources(Me.BankAmountLay, "BankAmountLay")
        Me.BankAmountLay.TextSize = New System.Drawing.Size(94, 17)
        '
        'SaveBtnLay
        '
        Me.SaveBtnLay.Control = Me.SabtBtn
        Me.SaveBtnLay.Location = New System.Drawing.Point(0, 479)
        Me.SaveBtnLay.Name = "SaveBtnLay"
        Me.SaveBtnLay.Size = New System.Drawing.Size(147, 40)
        Me.SaveBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.SaveBtnLay.TextVisible = False
        '
        'CancelBtnLay
        '
        Me.CancelBtnLay.Control = Me.CancelBtn
        Me.CancelBtnLay.Location = New System.Drawing.Point(535, 479)
        Me.CancelBtnLay.Name = "CancelBtnLay"
        Me.CancelBtnLay.Size = New System.Drawing.Size(126, 40)
        Me.CancelBtnLay.TextSize = New System.Drawing.Size(0, 0)
        Me.CancelBtnLay.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.PosCHK
        Me.LayoutControlItem1.Location = New System.Drawing.Point(147, 479)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(158, 40)
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.عملیاتToolStripMenuItem, Me.عملیاتToolStripMenuItem1})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'عملیاتToolStripMenuItem
        '
        Me.عملیاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectPrintLayoutM, Me.PrintLayoutsManagerM, Me.ToolStripSeparator1})
        Me.عملیاتToolStripMenuItem.Name = "عملیاتToolStripMenuItem"
        resources.ApplyResources(Me.عملیاتToolStripMenuItem, "عملیاتToolStripMenuItem")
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'عملیاتToolStripMenuItem1
        '
        Me.عملیاتToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ستفادهازسیستمسندپیشرفتهToolStripMenuItem})
        Me.عملیاتToolStripMenuItem1.Name = "عملیاتToolStripMenuItem1"
        resources.ApplyResources(Me.عملیاتToolStripMenuItem1, "عملیاتToolStripMenuItem1")
        '
        'ستفادهازسیستمسندپیشرفتهToolStripMenuItem
        '
        Me.ستفادهازسیستمسندپیشرفتهToolStripMenuItem.Name = "ستفادهازسیستمسندپیشرفتهToolStripMenuItem"
        resources.ApplyResources(Me.ستفادهازسیستمسندپیشرفتهToolStripMenuItem, "ستفادهازسیستمسندپیشرفتهToolStripMenuItem")
        '
        'DocPassGhestIn
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.CurrencyRateEditCtrl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DocPassGhestIn"
        Me.ShowInTaskbar = False
        CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.PosCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridDateEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridSerialEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAmountEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BankListCmb, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMiladiDateEditor.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMiladiDateEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BankAmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksNameCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CashAmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SurchargeAmounBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalGhestAmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurBtnTotalLoanLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurBtnCashLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HeaderVoucherLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksNameLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurBtnBankLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EditVoucherBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CurBtnPenaltyLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintActivateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SMSActivatedLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CashAmountLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalGhestAmountLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SurchargeAmounLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BankAmountLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CancelBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents CurrencyRateEditCtrl1 As CurrencyRateEditCtrl
    Friend WithEvents DateBox As PelvaVel.DateBoxPro
    Friend WithEvents NumCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StrCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SMSActivatedCHK As CheckBox
    Friend WithEvents PrintActivateChk As CheckBox
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SabtBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MenuStrip1 As CustomMenuStrip
    Friend WithEvents عملیاتToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectPrintLayoutM As ToolStripMenuItem
    Friend WithEvents PrintLayoutsManagerM As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents عملیاتToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ستفادهازسیستمسندپیشرفتهToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents EditDocBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CurrencyChangeBottonCashAmount As CurrencyChangeBottonCtrl
    Friend WithEvents CashAmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DateCol As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridDateEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridSerialEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridAmountEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BankListCmb As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents GridMiladiDateEditor As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents CurrencyChangeBottonBankAmount As CurrencyChangeBottonCtrl
    Friend WithEvents BankAmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BanksNameCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents NumberBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CurrencyChangeBottonCtrl1 As CurrencyChangeBottonCtrl
    Friend WithEvents CurrencyChangeBottonFactorTotalAmount As CurrencyChangeBottonCtrl
    Friend WithEvents TotalGhestAmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SurchargeAmounBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TotalGhestAmountLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StrCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CashAmountLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CurBtnTotalLoanLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CurBtnCashLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents HeaderVoucherLay As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents SurchargeAmounLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BanksNameLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumberLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BankAmountLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CurBtnBankLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EditVoucherBtnLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GridLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CurBtnPenaltyLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SaveBtnLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CancelBtnLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PrintActivateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SMSActivatedLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PosCHK As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
End Class
