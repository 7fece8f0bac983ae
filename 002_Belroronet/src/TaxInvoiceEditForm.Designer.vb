<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaxInvoiceEditForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaxInvoiceEditForm))
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.SettingIdCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.InvoiceStatusCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.InvoiceSerialNoBox = New DevExpress.XtraEditors.TextEdit()
        Me.TaxIdBox = New DevExpress.XtraEditors.TextEdit()
        Me.InNoBox = New DevExpress.XtraEditors.TextEdit()
        Me.IrTaxIdBox = New DevExpress.XtraEditors.TextEdit()
        Me.InvoiceUidBox = New DevExpress.XtraEditors.TextEdit()
        Me.RefrenceIdBox = New DevExpress.XtraEditors.TextEdit()
        Me.CashAmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.InvoiceTypeIdCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.InvoiceSettlementIdCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.InvoiceIssueIdCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.InvoicePatternIdCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.PersonAmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.EditBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PersonAmountLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InvoiceSettlementIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RefrenceIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CashAmountLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InvoiceSerialNoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InNoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TaxIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.IrTaxIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InvoiceTypeIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InvoicePatternIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InvoiceIssueIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InvoiceStatusLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SettingIdLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.InvoiceStrLbl = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.InvoiceUidLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TotalAmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.TotalAmountLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MaliatAmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.MaliatAmountLay = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.SettingIdCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceStatusCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceSerialNoBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TaxIdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InNoBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IrTaxIdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceUidBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RefrenceIdBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CashAmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceTypeIdCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceSettlementIdCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceIssueIdCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoicePatternIdCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PersonAmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PersonAmountLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceSettlementIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RefrenceIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CashAmountLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceSerialNoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InNoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TaxIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IrTaxIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceTypeIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoicePatternIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceIssueIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceStatusLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SettingIdLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceStrLbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceUidLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalAmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalAmountLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaliatAmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaliatAmountLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.MaliatAmountBox)
        Me.MainLayout.Controls.Add(Me.TotalAmountBox)
        Me.MainLayout.Controls.Add(Me.SettingIdCmb)
        Me.MainLayout.Controls.Add(Me.InvoiceStatusCmb)
        Me.MainLayout.Controls.Add(Me.InvoiceSerialNoBox)
        Me.MainLayout.Controls.Add(Me.TaxIdBox)
        Me.MainLayout.Controls.Add(Me.InNoBox)
        Me.MainLayout.Controls.Add(Me.IrTaxIdBox)
        Me.MainLayout.Controls.Add(Me.InvoiceUidBox)
        Me.MainLayout.Controls.Add(Me.RefrenceIdBox)
        Me.MainLayout.Controls.Add(Me.CashAmountBox)
        Me.MainLayout.Controls.Add(Me.InvoiceTypeIdCmb)
        Me.MainLayout.Controls.Add(Me.InvoiceSettlementIdCmb)
        Me.MainLayout.Controls.Add(Me.InvoiceIssueIdCmb)
        Me.MainLayout.Controls.Add(Me.InvoicePatternIdCmb)
        Me.MainLayout.Controls.Add(Me.PersonAmountBox)
        Me.MainLayout.Controls.Add(Me.EditBtn)
        Me.MainLayout.Controls.Add(Me.CancelBtn)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(585, 460)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'SettingIdCmb
        '
        Me.SettingIdCmb.Enabled = False
        Me.SettingIdCmb.Location = New System.Drawing.Point(12, 237)
        Me.SettingIdCmb.Name = "SettingIdCmb"
        Me.SettingIdCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SettingIdCmb.Properties.NullText = ""
        Me.SettingIdCmb.Size = New System.Drawing.Size(286, 22)
        Me.SettingIdCmb.StyleController = Me.MainLayout
        Me.SettingIdCmb.TabIndex = 19
        '
        'InvoiceStatusCmb
        '
        Me.InvoiceStatusCmb.Enabled = False
        Me.InvoiceStatusCmb.Location = New System.Drawing.Point(12, 191)
        Me.InvoiceStatusCmb.Name = "InvoiceStatusCmb"
        Me.InvoiceStatusCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.InvoiceStatusCmb.Properties.NullText = ""
        Me.InvoiceStatusCmb.Size = New System.Drawing.Size(286, 22)
        Me.InvoiceStatusCmb.StyleController = Me.MainLayout
        Me.InvoiceStatusCmb.TabIndex = 18
        '
        'InvoiceSerialNoBox
        '
        Me.InvoiceSerialNoBox.Enabled = False
        Me.InvoiceSerialNoBox.Location = New System.Drawing.Point(302, 53)
        Me.InvoiceSerialNoBox.Name = "InvoiceSerialNoBox"
        Me.InvoiceSerialNoBox.Size = New System.Drawing.Size(271, 22)
        Me.InvoiceSerialNoBox.StyleController = Me.MainLayout
        Me.InvoiceSerialNoBox.TabIndex = 17
        '
        'TaxIdBox
        '
        Me.TaxIdBox.Enabled = False
        Me.TaxIdBox.Location = New System.Drawing.Point(302, 99)
        Me.TaxIdBox.Name = "TaxIdBox"
        Me.TaxIdBox.Size = New System.Drawing.Size(271, 22)
        Me.TaxIdBox.StyleController = Me.MainLayout
        Me.TaxIdBox.TabIndex = 16
        '
        'InNoBox
        '
        Me.InNoBox.Enabled = False
        Me.InNoBox.Location = New System.Drawing.Point(12, 53)
        Me.InNoBox.Name = "InNoBox"
        Me.InNoBox.Size = New System.Drawing.Size(286, 22)
        Me.InNoBox.StyleController = Me.MainLayout
        Me.InNoBox.TabIndex = 15
        '
        'IrTaxIdBox
        '
        Me.IrTaxIdBox.Location = New System.Drawing.Point(12, 99)
        Me.IrTaxIdBox.Name = "IrTaxIdBox"
        Me.IrTaxIdBox.Size = New System.Drawing.Size(286, 22)
        Me.IrTaxIdBox.StyleController = Me.MainLayout
        Me.IrTaxIdBox.TabIndex = 14
        '
        'InvoiceUidBox
        '
        Me.InvoiceUidBox.Enabled = False
        Me.InvoiceUidBox.Location = New System.Drawing.Point(12, 375)
        Me.InvoiceUidBox.Name = "InvoiceUidBox"
        Me.InvoiceUidBox.Size = New System.Drawing.Size(286, 22)
        Me.InvoiceUidBox.StyleController = Me.MainLayout
        Me.InvoiceUidBox.TabIndex = 13
        '
        'RefrenceIdBox
        '
        Me.RefrenceIdBox.Enabled = False
        Me.RefrenceIdBox.Location = New System.Drawing.Point(302, 375)
        Me.RefrenceIdBox.Name = "RefrenceIdBox"
        Me.RefrenceIdBox.Size = New System.Drawing.Size(271, 22)
        Me.RefrenceIdBox.StyleController = Me.MainLayout
        Me.RefrenceIdBox.TabIndex = 12
        '
        'CashAmountBox
        '
        Me.CashAmountBox.Enabled = False
        Me.CashAmountBox.Location = New System.Drawing.Point(12, 283)
        Me.CashAmountBox.Name = "CashAmountBox"
        Me.CashAmountBox.Properties.DisplayFormat.FormatString = "c"
        Me.CashAmountBox.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.CashAmountBox.Size = New System.Drawing.Size(286, 22)
        Me.CashAmountBox.StyleController = Me.MainLayout
        Me.CashAmountBox.TabIndex = 11
        '
        'InvoiceTypeIdCmb
        '
        Me.InvoiceTypeIdCmb.Location = New System.Drawing.Point(302, 145)
        Me.InvoiceTypeIdCmb.Name = "InvoiceTypeIdCmb"
        Me.InvoiceTypeIdCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.InvoiceTypeIdCmb.Properties.NullText = ""
        Me.InvoiceTypeIdCmb.Size = New System.Drawing.Size(271, 22)
        Me.InvoiceTypeIdCmb.StyleController = Me.MainLayout
        Me.InvoiceTypeIdCmb.TabIndex = 10
        '
        'InvoiceSettlementIdCmb
        '
        Me.InvoiceSettlementIdCmb.Location = New System.Drawing.Point(302, 237)
        Me.InvoiceSettlementIdCmb.Name = "InvoiceSettlementIdCmb"
        Me.InvoiceSettlementIdCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.InvoiceSettlementIdCmb.Properties.NullText = ""
        Me.InvoiceSettlementIdCmb.Size = New System.Drawing.Size(271, 22)
        Me.InvoiceSettlementIdCmb.StyleController = Me.MainLayout
        Me.InvoiceSettlementIdCmb.TabIndex = 9
        '
        'InvoiceIssueIdCmb
        '
        Me.InvoiceIssueIdCmb.Enabled = False
        Me.InvoiceIssueIdCmb.Location = New System.Drawing.Point(302, 191)
        Me.InvoiceIssueIdCmb.Name = "InvoiceIssueIdCmb"
        Me.InvoiceIssueIdCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.InvoiceIssueIdCmb.Properties.NullText = ""
        Me.InvoiceIssueIdCmb.Size = New System.Drawing.Size(271, 22)
        Me.InvoiceIssueIdCmb.StyleController = Me.MainLayout
        Me.InvoiceIssueIdCmb.TabIndex = 8
        '
        'InvoicePatternIdCmb
        '
        Me.InvoicePatternIdCmb.Enabled = False
        Me.InvoicePatternIdCmb.Location = New System.Drawing.Point(12, 145)
        Me.InvoicePatternIdCmb.Name = "InvoicePatternIdCmb"
        Me.InvoicePatternIdCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.InvoicePatternIdCmb.Properties.NullText = ""
        Me.InvoicePatternIdCmb.Size = New System.Drawing.Size(286, 22)
        Me.InvoicePatternIdCmb.StyleController = Me.MainLayout
        Me.InvoicePatternIdCmb.TabIndex = 7
        '
        'PersonAmountBox
        '
        Me.PersonAmountBox.Enabled = False
        Me.PersonAmountBox.Location = New System.Drawing.Point(302, 283)
        Me.PersonAmountBox.Name = "PersonAmountBox"
        Me.PersonAmountBox.Properties.DisplayFormat.FormatString = "c"
        Me.PersonAmountBox.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.PersonAmountBox.Size = New System.Drawing.Size(271, 22)
        Me.PersonAmountBox.StyleController = Me.MainLayout
        Me.PersonAmountBox.TabIndex = 6
        '
        'EditBtn
        '
        Me.EditBtn.ImageOptions.Image = CType(resources.GetObject("EditBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.EditBtn.Location = New System.Drawing.Point(12, 412)
        Me.EditBtn.Name = "EditBtn"
        Me.EditBtn.Size = New System.Drawing.Size(275, 36)
        Me.EditBtn.StyleController = Me.MainLayout
        Me.EditBtn.TabIndex = 5
        Me.EditBtn.Text = "ویرایش"
        '
        'CancelBtn
        '
        Me.CancelBtn.ImageOptions.Image = CType(resources.GetObject("CancelBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelBtn.Location = New System.Drawing.Point(291, 412)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(282, 36)
        Me.CancelBtn.StyleController = Me.MainLayout
        Me.CancelBtn.TabIndex = 4
        Me.CancelBtn.Text = "انصراف"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.PersonAmountLay, Me.InvoiceSettlementIdLay, Me.RefrenceIdLay, Me.CashAmountLay, Me.InvoiceSerialNoLay, Me.InNoLay, Me.TaxIdLay, Me.IrTaxIdLay, Me.InvoiceTypeIdLay, Me.InvoicePatternIdLay, Me.InvoiceIssueIdLay, Me.InvoiceStatusLay, Me.SettingIdLay, Me.InvoiceStrLbl, Me.EmptySpaceItem1, Me.InvoiceUidLay, Me.TotalAmountLay, Me.MaliatAmountLay})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(585, 460)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.CancelBtn
        Me.LayoutControlItem1.Location = New System.Drawing.Point(279, 400)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(286, 40)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.EditBtn
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 400)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(279, 40)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'PersonAmountLay
        '
        Me.PersonAmountLay.Control = Me.PersonAmountBox
        Me.PersonAmountLay.Location = New System.Drawing.Point(290, 251)
        Me.PersonAmountLay.Name = "PersonAmountLay"
        Me.PersonAmountLay.Size = New System.Drawing.Size(275, 46)
        Me.PersonAmountLay.Text = "مبلغ نسیه"
        Me.PersonAmountLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.PersonAmountLay.TextSize = New System.Drawing.Size(221, 17)
        '
        'InvoiceSettlementIdLay
        '
        Me.InvoiceSettlementIdLay.Control = Me.InvoiceSettlementIdCmb
        Me.InvoiceSettlementIdLay.Location = New System.Drawing.Point(290, 205)
        Me.InvoiceSettlementIdLay.Name = "InvoiceSettlementIdLay"
        Me.InvoiceSettlementIdLay.Size = New System.Drawing.Size(275, 46)
        Me.InvoiceSettlementIdLay.Text = "نحوه تسویه"
        Me.InvoiceSettlementIdLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.InvoiceSettlementIdLay.TextSize = New System.Drawing.Size(221, 17)
        '
        'RefrenceIdLay
        '
        Me.RefrenceIdLay.Control = Me.RefrenceIdBox
        Me.RefrenceIdLay.Location = New System.Drawing.Point(290, 343)
        Me.RefrenceIdLay.Name = "RefrenceIdLay"
        Me.RefrenceIdLay.Size = New System.Drawing.Size(275, 46)
        Me.RefrenceIdLay.Text = "رسید یکتای دریافت صورتحساب"
        Me.RefrenceIdLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.RefrenceIdLay.TextSize = New System.Drawing.Size(221, 17)
        Me.RefrenceIdLay.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'CashAmountLay
        '
        Me.CashAmountLay.Control = Me.CashAmountBox
        Me.CashAmountLay.Location = New System.Drawing.Point(0, 251)
        Me.CashAmountLay.Name = "CashAmountLay"
        Me.CashAmountLay.Size = New System.Drawing.Size(290, 46)
        Me.CashAmountLay.Text = "مبلغ نقدی"
        Me.CashAmountLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.CashAmountLay.TextSize = New System.Drawing.Size(221, 17)
        '
        'InvoiceSerialNoLay
        '
        Me.InvoiceSerialNoLay.Control = Me.InvoiceSerialNoBox
        Me.InvoiceSerialNoLay.Location = New System.Drawing.Point(290, 21)
        Me.InvoiceSerialNoLay.Name = "InvoiceSerialNoLay"
        Me.InvoiceSerialNoLay.Size = New System.Drawing.Size(275, 46)
        Me.InvoiceSerialNoLay.Text = "سریال فاکتور"
        Me.InvoiceSerialNoLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.InvoiceSerialNoLay.TextSize = New System.Drawing.Size(221, 17)
        '
        'InNoLay
        '
        Me.InNoLay.Control = Me.InNoBox
        Me.InNoLay.Location = New System.Drawing.Point(0, 21)
        Me.InNoLay.Name = "InNoLay"
        Me.InNoLay.Size = New System.Drawing.Size(290, 46)
        Me.InNoLay.Text = "سریال صورتحساب داخلی حافظه مالیاتی"
        Me.InNoLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.InNoLay.TextSize = New System.Drawing.Size(221, 17)
        '
        'TaxIdLay
        '
        Me.TaxIdLay.Control = Me.TaxIdBox
        Me.TaxIdLay.Location = New System.Drawing.Point(290, 67)
        Me.TaxIdLay.Name = "TaxIdLay"
        Me.TaxIdLay.Size = New System.Drawing.Size(275, 46)
        Me.TaxIdLay.Text = "شماره منحصر به فرد مالیاتی"
        Me.TaxIdLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.TaxIdLay.TextSize = New System.Drawing.Size(221, 17)
        '
        'IrTaxIdLay
        '
        Me.IrTaxIdLay.Control = Me.IrTaxIdBox
        Me.IrTaxIdLay.Location = New System.Drawing.Point(0, 67)
        Me.IrTaxIdLay.Name = "IrTaxIdLay"
        Me.IrTaxIdLay.Size = New System.Drawing.Size(290, 46)
        Me.IrTaxIdLay.Text = "شماره منحصر به فرد مالیاتی صورتحساب مرجع"
        Me.IrTaxIdLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.IrTaxIdLay.TextSize = New System.Drawing.Size(221, 17)
        '
        'InvoiceTypeIdLay
        '
        Me.InvoiceTypeIdLay.Control = Me.InvoiceTypeIdCmb
        Me.InvoiceTypeIdLay.Location = New System.Drawing.Point(290, 113)
        Me.InvoiceTypeIdLay.Name = "InvoiceTypeIdLay"
        Me.InvoiceTypeIdLay.Size = New System.Drawing.Size(275, 46)
        Me.InvoiceTypeIdLay.Text = "نوع صورتحساب"
        Me.InvoiceTypeIdLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.InvoiceTypeIdLay.TextSize = New System.Drawing.Size(221, 17)
        '
        'InvoicePatternIdLay
        '
        Me.InvoicePatternIdLay.Control = Me.InvoicePatternIdCmb
        Me.InvoicePatternIdLay.Location = New System.Drawing.Point(0, 113)
        Me.InvoicePatternIdLay.Name = "InvoicePatternIdLay"
        Me.InvoicePatternIdLay.Size = New System.Drawing.Size(290, 46)
        Me.InvoicePatternIdLay.Text = "الگوی صورتحساب"
        Me.InvoicePatternIdLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.InvoicePatternIdLay.TextSize = New System.Drawing.Size(221, 17)
        '
        'InvoiceIssueIdLay
        '
        Me.InvoiceIssueIdLay.Control = Me.InvoiceIssueIdCmb
        Me.InvoiceIssueIdLay.Location = New System.Drawing.Point(290, 159)
        Me.InvoiceIssueIdLay.Name = "InvoiceIssueIdLay"
        Me.InvoiceIssueIdLay.Size = New System.Drawing.Size(275, 46)
        Me.InvoiceIssueIdLay.Text = "موضوع صورتحساب"
        Me.InvoiceIssueIdLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.InvoiceIssueIdLay.TextSize = New System.Drawing.Size(221, 17)
        '
        'InvoiceStatusLay
        '
        Me.InvoiceStatusLay.Control = Me.InvoiceStatusCmb
        Me.InvoiceStatusLay.Location = New System.Drawing.Point(0, 159)
        Me.InvoiceStatusLay.Name = "InvoiceStatusLay"
        Me.InvoiceStatusLay.Size = New System.Drawing.Size(290, 46)
        Me.InvoiceStatusLay.Text = "وضعیت صورتحساب"
        Me.InvoiceStatusLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.InvoiceStatusLay.TextSize = New System.Drawing.Size(221, 17)
        '
        'SettingIdLay
        '
        Me.SettingIdLay.Control = Me.SettingIdCmb
        Me.SettingIdLay.Location = New System.Drawing.Point(0, 205)
        Me.SettingIdLay.Name = "SettingIdLay"
        Me.SettingIdLay.Size = New System.Drawing.Size(290, 46)
        Me.SettingIdLay.Text = "شناسه یکتای حافظه مالیاتی"
        Me.SettingIdLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.SettingIdLay.TextSize = New System.Drawing.Size(221, 17)
        '
        'InvoiceStrLbl
        '
        Me.InvoiceStrLbl.AllowHotTrack = False
        Me.InvoiceStrLbl.Location = New System.Drawing.Point(0, 0)
        Me.InvoiceStrLbl.Name = "InvoiceStrLbl"
        Me.InvoiceStrLbl.Size = New System.Drawing.Size(565, 21)
        Me.InvoiceStrLbl.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.InvoiceStrLbl.TextSize = New System.Drawing.Size(116, 17)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 389)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(565, 11)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'InvoiceUidLay
        '
        Me.InvoiceUidLay.Control = Me.InvoiceUidBox
        Me.InvoiceUidLay.Location = New System.Drawing.Point(0, 343)
        Me.InvoiceUidLay.Name = "InvoiceUidLay"
        Me.InvoiceUidLay.Size = New System.Drawing.Size(290, 46)
        Me.InvoiceUidLay.Text = "شناسه یکتای ارسال صورتحساب"
        Me.InvoiceUidLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.InvoiceUidLay.TextSize = New System.Drawing.Size(221, 17)
        Me.InvoiceUidLay.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'TotalAmountBox
        '
        Me.TotalAmountBox.Enabled = False
        Me.TotalAmountBox.Location = New System.Drawing.Point(302, 329)
        Me.TotalAmountBox.Name = "TotalAmountBox"
        Me.TotalAmountBox.Properties.DisplayFormat.FormatString = "c"
        Me.TotalAmountBox.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TotalAmountBox.Size = New System.Drawing.Size(271, 22)
        Me.TotalAmountBox.StyleController = Me.MainLayout
        Me.TotalAmountBox.TabIndex = 20
        '
        'TotalAmountLay
        '
        Me.TotalAmountLay.Control = Me.TotalAmountBox
        Me.TotalAmountLay.Location = New System.Drawing.Point(290, 297)
        Me.TotalAmountLay.Name = "TotalAmountLay"
        Me.TotalAmountLay.Size = New System.Drawing.Size(275, 46)
        Me.TotalAmountLay.Text = "مبلغ کل فاکتور"
        Me.TotalAmountLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.TotalAmountLay.TextSize = New System.Drawing.Size(221, 17)
        '
        'MaliatAmountBox
        '
        Me.MaliatAmountBox.Enabled = False
        Me.MaliatAmountBox.Location = New System.Drawing.Point(12, 329)
        Me.MaliatAmountBox.Name = "MaliatAmountBox"
        Me.MaliatAmountBox.Properties.DisplayFormat.FormatString = "c"
        Me.MaliatAmountBox.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.MaliatAmountBox.Size = New System.Drawing.Size(286, 22)
        Me.MaliatAmountBox.StyleController = Me.MainLayout
        Me.MaliatAmountBox.TabIndex = 21
        '
        'MaliatAmountLay
        '
        Me.MaliatAmountLay.Control = Me.MaliatAmountBox
        Me.MaliatAmountLay.Location = New System.Drawing.Point(0, 297)
        Me.MaliatAmountLay.Name = "MaliatAmountLay"
        Me.MaliatAmountLay.Size = New System.Drawing.Size(290, 46)
        Me.MaliatAmountLay.Text = "مبلغ مالیات"
        Me.MaliatAmountLay.TextLocation = DevExpress.Utils.Locations.Right
        Me.MaliatAmountLay.TextSize = New System.Drawing.Size(221, 17)
        '
        'TaxInvoiceEditForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(585, 460)
        Me.Controls.Add(Me.MainLayout)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TaxInvoiceEditForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ویرایش ردیف فاکتور مالیاتی"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.SettingIdCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceStatusCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceSerialNoBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaxIdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InNoBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IrTaxIdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceUidBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RefrenceIdBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CashAmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceTypeIdCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceSettlementIdCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceIssueIdCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoicePatternIdCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PersonAmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PersonAmountLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceSettlementIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RefrenceIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CashAmountLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceSerialNoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InNoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TaxIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IrTaxIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceTypeIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoicePatternIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceIssueIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceStatusLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SettingIdLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceStrLbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceUidLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalAmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalAmountLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaliatAmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaliatAmountLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EditBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceSerialNoBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TaxIdBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents InNoBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents IrTaxIdBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents InvoiceUidBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RefrenceIdBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CashAmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents InvoiceTypeIdCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents InvoiceSettlementIdCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents InvoiceIssueIdCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents InvoicePatternIdCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents PersonAmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PersonAmountLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoicePatternIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceIssueIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceSettlementIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceTypeIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CashAmountLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents RefrenceIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceUidLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents IrTaxIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InNoLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TaxIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceSerialNoLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SettingIdCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents InvoiceStatusCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents InvoiceStatusLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SettingIdLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents InvoiceStrLbl As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents TotalAmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TotalAmountLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MaliatAmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents MaliatAmountLay As DevExpress.XtraLayout.LayoutControlItem
End Class
