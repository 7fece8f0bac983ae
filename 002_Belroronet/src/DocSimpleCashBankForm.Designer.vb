<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DocSimpleCashBankForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocSimpleCashBankForm))
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.Tempbtn = New DevExpress.XtraEditors.SimpleButton()
        Me.ProjectCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.SMSActivatedCHK = New System.Windows.Forms.CheckBox()
        Me.PrintActivateChk = New System.Windows.Forms.CheckBox()
        Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.AmountOUTBox = New DevExpress.XtraEditors.TextEdit()
        Me.CurrencyChangeBottonCtrl1 = New CurrencyChangeBottonCtrl()
        Me.CurrencyRateEditCtrl1 = New CurrencyRateEditCtrl()
        Me.StrCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.BanksNameCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.NumberBox = New DevExpress.XtraEditors.TextEdit()
        Me.NumCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.DateBox = New PelvaVel.DateBoxPro()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StrCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ProjectLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.BanksNameLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AmountOUTLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumberLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TempSaveLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MenuStrip1 = New CustomMenuStrip()
        Me.عملیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectPrintLayoutM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLayoutsManagerM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.عملیاتToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ستفادهازسیستمسندپیشرفتهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.AmountOUTBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksNameCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksNameLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AmountOUTLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TempSaveLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CommentBox
        '
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.CommentBox.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.CommentBox.Properties.NullText = resources.GetString("CommentBox.Properties.NullText")
        Me.CommentBox.StyleController = Me.LayoutControl1
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.Tempbtn)
        Me.LayoutControl1.Controls.Add(Me.ProjectCmb)
        Me.LayoutControl1.Controls.Add(Me.SMSActivatedCHK)
        Me.LayoutControl1.Controls.Add(Me.PrintActivateChk)
        Me.LayoutControl1.Controls.Add(Me.SabtBtn)
        Me.LayoutControl1.Controls.Add(Me.CancelBtn)
        Me.LayoutControl1.Controls.Add(Me.GroupControl1)
        Me.LayoutControl1.Controls.Add(Me.StrCodeBox)
        Me.LayoutControl1.Controls.Add(Me.BanksNameCMB)
        Me.LayoutControl1.Controls.Add(Me.NumberBox)
        Me.LayoutControl1.Controls.Add(Me.NumCodeBox)
        Me.LayoutControl1.Controls.Add(Me.DateBox)
        Me.LayoutControl1.Controls.Add(Me.CommentBox)
        resources.ApplyResources(Me.LayoutControl1, "LayoutControl1")
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(776, 127, 812, 828))
        Me.LayoutControl1.OptionsFocus.EnableAutoTabOrder = False
        Me.LayoutControl1.OptionsFocus.MoveFocusRightToLeft = True
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        '
        'Tempbtn
        '
        Me.Tempbtn.ImageOptions.Image = CType(resources.GetObject("Tempbtn.ImageOptions.Image"), System.Drawing.Image)
        resources.ApplyResources(Me.Tempbtn, "Tempbtn")
        Me.Tempbtn.Name = "Tempbtn"
        Me.Tempbtn.StyleController = Me.LayoutControl1
        '
        'ProjectCmb
        '
        resources.ApplyResources(Me.ProjectCmb, "ProjectCmb")
        Me.ProjectCmb.Name = "ProjectCmb"
        Me.ProjectCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("ProjectCmb.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.ProjectCmb.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("ProjectCmb.Properties.Columns"), resources.GetString("ProjectCmb.Properties.Columns1")), New DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("ProjectCmb.Properties.Columns2"), resources.GetString("ProjectCmb.Properties.Columns3"))})
        Me.ProjectCmb.Properties.DisplayMember = "Title"
        Me.ProjectCmb.Properties.NullText = resources.GetString("ProjectCmb.Properties.NullText")
        Me.ProjectCmb.Properties.ShowFooter = False
        Me.ProjectCmb.Properties.ValueMember = "ID"
        Me.ProjectCmb.StyleController = Me.LayoutControl1
        '
        'SMSActivatedCHK
        '
        resources.ApplyResources(Me.SMSActivatedCHK, "SMSActivatedCHK")
        Me.SMSActivatedCHK.BackColor = System.Drawing.Color.Transparent
        Me.SMSActivatedCHK.Name = "SMSActivatedCHK"
        Me.SMSActivatedCHK.UseVisualStyleBackColor = False
        '
        'PrintActivateChk
        '
        resources.ApplyResources(Me.PrintActivateChk, "PrintActivateChk")
        Me.PrintActivateChk.BackColor = System.Drawing.Color.Transparent
        Me.PrintActivateChk.Name = "PrintActivateChk"
        Me.PrintActivateChk.UseVisualStyleBackColor = False
        '
        'SabtBtn
        '
        resources.ApplyResources(Me.SabtBtn, "SabtBtn")
        Me.SabtBtn.ImageOptions.Image = My.Resources.Resources.save_share
        Me.SabtBtn.Name = "SabtBtn"
        Me.SabtBtn.StyleController = Me.LayoutControl1
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = My.Resources.Resources._exit
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.StyleController = Me.LayoutControl1
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.AmountOUTBox)
        Me.GroupControl1.Controls.Add(Me.CurrencyChangeBottonCtrl1)
        resources.ApplyResources(Me.GroupControl1, "GroupControl1")
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.ShowCaption = False
        '
        'AmountOUTBox
        '
        resources.ApplyResources(Me.AmountOUTBox, "AmountOUTBox")
        Me.AmountOUTBox.EnterMoveNextControl = True
        Me.AmountOUTBox.Name = "AmountOUTBox"
        Me.AmountOUTBox.Properties.Appearance.BackColor = CType(resources.GetObject("AmountOUTBox.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.AmountOUTBox.Properties.Appearance.ForeColor = CType(resources.GetObject("AmountOUTBox.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.AmountOUTBox.Properties.Appearance.Options.UseBackColor = True
        Me.AmountOUTBox.Properties.Appearance.Options.UseForeColor = True
        Me.AmountOUTBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.AmountOUTBox.Properties.Mask.EditMask = resources.GetString("AmountOUTBox.Properties.Mask.EditMask")
        Me.AmountOUTBox.Properties.Mask.MaskType = CType(resources.GetObject("AmountOUTBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.AmountOUTBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("AmountOUTBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        '
        'CurrencyChangeBottonCtrl1
        '
        Me.CurrencyChangeBottonCtrl1.AmountBox = Me.AmountOUTBox
        Me.CurrencyChangeBottonCtrl1.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = Me.CurrencyRateEditCtrl1
        resources.ApplyResources(Me.CurrencyChangeBottonCtrl1, "CurrencyChangeBottonCtrl1")
        Me.CurrencyChangeBottonCtrl1.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyChangeBottonCtrl1.Name = "CurrencyChangeBottonCtrl1"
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
        'StrCodeBox
        '
        resources.ApplyResources(Me.StrCodeBox, "StrCodeBox")
        Me.StrCodeBox.EnterMoveNextControl = True
        Me.StrCodeBox.Name = "StrCodeBox"
        Me.StrCodeBox.Properties.MaxLength = 13
        Me.StrCodeBox.StyleController = Me.LayoutControl1
        '
        'BanksNameCMB
        '
        resources.ApplyResources(Me.BanksNameCMB, "BanksNameCMB")
        Me.BanksNameCMB.EnterMoveNextControl = True
        Me.BanksNameCMB.Name = "BanksNameCMB"
        Me.BanksNameCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.BanksNameCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.BanksNameCMB.Properties.AutoSearchColumnIndex = 1
        Me.BanksNameCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("BanksNameCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.BanksNameCMB.Properties.DisplayMember = "Title"
        Me.BanksNameCMB.Properties.HeaderClickMode = DevExpress.XtraEditors.Controls.HeaderClickMode.AutoSearch
        Me.BanksNameCMB.Properties.NullText = resources.GetString("BanksNameCMB.Properties.NullText")
        Me.BanksNameCMB.Properties.ShowFooter = False
        Me.BanksNameCMB.Properties.ShowHeader = False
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
        'NumCodeBox
        '
        resources.ApplyResources(Me.NumCodeBox, "NumCodeBox")
        Me.NumCodeBox.EnterMoveNextControl = True
        Me.NumCodeBox.Name = "NumCodeBox"
        Me.NumCodeBox.Properties.Mask.EditMask = resources.GetString("NumCodeBox.Properties.Mask.EditMask")
        Me.NumCodeBox.Properties.Mask.MaskType = CType(resources.GetObject("NumCodeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NumCodeBox.StyleController = Me.LayoutControl1
        '
        'DateBox
        '
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.DateBox.Editable = True
        Me.DateBox.EditValue = "1390/10/29"
        Me.DateBox.MiladiDate = New Date(2012, 1, 19, 0, 0, 0, 0)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ShamsiDate = "1390/10/29"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.TempSaveLay})
        Me.LayoutControlGroup1.MoveFocusRightToLeft = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(750, 269)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.CommentLay, Me.NumCodeLay, Me.DateLay, Me.StrCodeLay, Me.ProjectLay})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.MoveFocusRightToLeft = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(730, 126)
        resources.ApplyResources(Me.LayoutControlGroup2, "LayoutControlGroup2")
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(0, 0)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(502, 26)
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.TextLocation = DevExpress.Utils.Locations.Left
        Me.CommentLay.TextSize = New System.Drawing.Size(82, 17)
        '
        'NumCodeLay
        '
        Me.NumCodeLay.Control = Me.NumCodeBox
        Me.NumCodeLay.Location = New System.Drawing.Point(502, 26)
        Me.NumCodeLay.MaxSize = New System.Drawing.Size(204, 26)
        Me.NumCodeLay.MinSize = New System.Drawing.Size(204, 26)
        Me.NumCodeLay.Name = "NumCodeLay"
        Me.NumCodeLay.Size = New System.Drawing.Size(204, 26)
        Me.NumCodeLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.NumCodeLay, "NumCodeLay")
        Me.NumCodeLay.TextLocation = DevExpress.Utils.Locations.Left
        Me.NumCodeLay.TextSize = New System.Drawing.Size(82, 17)
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateBox
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.Location = New System.Drawing.Point(502, 0)
        Me.DateLay.MaxSize = New System.Drawing.Size(204, 0)
        Me.DateLay.MinSize = New System.Drawing.Size(204, 21)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(204, 26)
        Me.DateLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.DateLay.TextLocation = DevExpress.Utils.Locations.Left
        Me.DateLay.TextSize = New System.Drawing.Size(82, 17)
        '
        'StrCodeLay
        '
        Me.StrCodeLay.Control = Me.StrCodeBox
        Me.StrCodeLay.Location = New System.Drawing.Point(0, 26)
        Me.StrCodeLay.Name = "StrCodeLay"
        Me.StrCodeLay.Size = New System.Drawing.Size(502, 26)
        resources.ApplyResources(Me.StrCodeLay, "StrCodeLay")
        Me.StrCodeLay.TextLocation = DevExpress.Utils.Locations.Left
        Me.StrCodeLay.TextSize = New System.Drawing.Size(82, 17)
        '
        'ProjectLay
        '
        Me.ProjectLay.Control = Me.ProjectCmb
        Me.ProjectLay.Location = New System.Drawing.Point(0, 52)
        Me.ProjectLay.Name = "ProjectLay"
        Me.ProjectLay.Size = New System.Drawing.Size(706, 26)
        resources.ApplyResources(Me.ProjectLay, "ProjectLay")
        Me.ProjectLay.TextSize = New System.Drawing.Size(82, 17)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.BanksNameLay, Me.AmountOUTLay, Me.NumberLay})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 126)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(730, 81)
        Me.LayoutControlGroup3.TextVisible = False
        '
        'BanksNameLay
        '
        Me.BanksNameLay.Control = Me.BanksNameCMB
        Me.BanksNameLay.Location = New System.Drawing.Point(0, 0)
        Me.BanksNameLay.Name = "BanksNameLay"
        Me.BanksNameLay.Size = New System.Drawing.Size(706, 26)
        resources.ApplyResources(Me.BanksNameLay, "BanksNameLay")
        Me.BanksNameLay.TextLocation = DevExpress.Utils.Locations.Left
        Me.BanksNameLay.TextSize = New System.Drawing.Size(82, 17)
        '
        'AmountOUTLay
        '
        Me.AmountOUTLay.Control = Me.GroupControl1
        Me.AmountOUTLay.Location = New System.Drawing.Point(302, 26)
        Me.AmountOUTLay.MaxSize = New System.Drawing.Size(0, 31)
        Me.AmountOUTLay.MinSize = New System.Drawing.Size(90, 31)
        Me.AmountOUTLay.Name = "AmountOUTLay"
        Me.AmountOUTLay.Size = New System.Drawing.Size(404, 31)
        Me.AmountOUTLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.AmountOUTLay, "AmountOUTLay")
        Me.AmountOUTLay.TextSize = New System.Drawing.Size(82, 17)
        '
        'NumberLay
        '
        Me.NumberLay.Control = Me.NumberBox
        Me.NumberLay.Location = New System.Drawing.Point(0, 26)
        Me.NumberLay.Name = "NumberLay"
        Me.NumberLay.Size = New System.Drawing.Size(302, 31)
        resources.ApplyResources(Me.NumberLay, "NumberLay")
        Me.NumberLay.TextLocation = DevExpress.Utils.Locations.Left
        Me.NumberLay.TextSize = New System.Drawing.Size(82, 17)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.SabtBtn
        Me.LayoutControlItem2.Location = New System.Drawing.Point(553, 207)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(177, 42)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.CancelBtn
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 207)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(177, 42)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.PrintActivateChk
        Me.LayoutControlItem4.Location = New System.Drawing.Point(309, 207)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(94, 42)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.SMSActivatedCHK
        Me.LayoutControlItem5.Location = New System.Drawing.Point(177, 207)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(132, 42)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'TempSaveLay
        '
        Me.TempSaveLay.Control = Me.Tempbtn
        Me.TempSaveLay.Location = New System.Drawing.Point(403, 207)
        Me.TempSaveLay.Name = "TempSaveLay"
        Me.TempSaveLay.Size = New System.Drawing.Size(150, 42)
        resources.ApplyResources(Me.TempSaveLay, "TempSaveLay")
        Me.TempSaveLay.TextSize = New System.Drawing.Size(0, 0)
        Me.TempSaveLay.TextVisible = False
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
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'DocSimpleCashBankForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBtn
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.CurrencyRateEditCtrl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DocSimpleCashBankForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.AmountOUTBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksNameCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksNameLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AmountOUTLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TempSaveLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SabtBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MenuStrip1 As CustomMenuStrip
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents PrintActivateChk As System.Windows.Forms.CheckBox
    Friend WithEvents عملیاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectPrintLayoutM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintLayoutsManagerM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents عملیاتToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ستفادهازسیستمسندپیشرفتهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NumCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StrCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CurrencyRateEditCtrl1 As CurrencyRateEditCtrl
    Friend WithEvents DateBox As PelvaVel.DateBoxPro
    Friend WithEvents SMSActivatedCHK As System.Windows.Forms.CheckBox
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents CurrencyChangeBottonCtrl1 As CurrencyChangeBottonCtrl
    Friend WithEvents AmountOUTBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BanksNameCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents NumberBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents StrCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents BanksNameLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumberLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents AmountOUTLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ProjectCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ProjectLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Tempbtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TempSaveLay As DevExpress.XtraLayout.LayoutControlItem
End Class
