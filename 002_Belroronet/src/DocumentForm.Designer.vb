<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocumentForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocumentForm))
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.Tempbtn = New DevExpress.XtraEditors.SimpleButton()
        Me.ProjectCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.AmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.SMSActivatedCHK = New System.Windows.Forms.CheckBox()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.PrintActivateChk = New System.Windows.Forms.CheckBox()
        Me.DateBox = New PelvaVel.DateBoxPro()
        Me.StrCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.NumCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.DocControlPanel = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.DocTypeList = New System.Windows.Forms.ComboBox()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StrCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RemainLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ProjectLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.TempSaveLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MenuStrip1 = New CustomMenuStrip()
        Me.ردیفجدیدToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.اشخاصToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.اشخاصبازاریابToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.صندوقToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.چکهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.چکدریافتیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.چکپرداختیToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.خرجچکToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.بانکToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.هزینهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.قسطToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.دریافتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.تسویهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ردیفسودToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.متفرقهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بیشترToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.نمایشToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.جمعکردنهمهردیفهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بازکردنهمهردیفهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.عملیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectPrintLayoutM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLayoutsManagerM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ایجادسندجدیدبعدازثبتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بستهشدنخودکارردیفهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.عملیاتToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.کپیشرحردیفبرایهمهسندToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.اعمالشرحاتوماتیکبرایهمهردیفهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.استفادهازسیستمراحتسندToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.CurrencyRateEditCtrl1 = New CurrencyRateEditCtrl()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.DocControlPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RemainLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.LayoutControl1.Controls.Add(Me.AmountBox)
        Me.LayoutControl1.Controls.Add(Me.SMSActivatedCHK)
        Me.LayoutControl1.Controls.Add(Me.CancelBtn)
        Me.LayoutControl1.Controls.Add(Me.PrintActivateChk)
        Me.LayoutControl1.Controls.Add(Me.DateBox)
        Me.LayoutControl1.Controls.Add(Me.StrCodeBox)
        Me.LayoutControl1.Controls.Add(Me.SabtBtn)
        Me.LayoutControl1.Controls.Add(Me.CommentBox)
        Me.LayoutControl1.Controls.Add(Me.NumCodeBox)
        Me.LayoutControl1.Controls.Add(Me.MainPanel)
        Me.LayoutControl1.Controls.Add(Me.PanelControl1)
        resources.ApplyResources(Me.LayoutControl1, "LayoutControl1")
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsFocus.EnableAutoTabOrder = False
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
        'AmountBox
        '
        resources.ApplyResources(Me.AmountBox, "AmountBox")
        Me.AmountBox.EnterMoveNextControl = True
        Me.AmountBox.Name = "AmountBox"
        Me.AmountBox.Properties.Appearance.BackColor = CType(resources.GetObject("AmountBox.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.AmountBox.Properties.Appearance.Font = CType(resources.GetObject("AmountBox.Properties.Appearance.Font"), System.Drawing.Font)
        Me.AmountBox.Properties.Appearance.ForeColor = CType(resources.GetObject("AmountBox.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.AmountBox.Properties.Appearance.Options.UseBackColor = True
        Me.AmountBox.Properties.Appearance.Options.UseFont = True
        Me.AmountBox.Properties.Appearance.Options.UseForeColor = True
        Me.AmountBox.Properties.Appearance.Options.UseTextOptions = True
        Me.AmountBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.AmountBox.Properties.AutoHeight = CType(resources.GetObject("AmountBox.Properties.AutoHeight"), Boolean)
        Me.AmountBox.Properties.DisplayFormat.FormatString = "#,###.######"
        Me.AmountBox.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.AmountBox.Properties.EditFormat.FormatString = "c0"
        Me.AmountBox.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.AmountBox.Properties.Mask.BeepOnError = CType(resources.GetObject("AmountBox.Properties.Mask.BeepOnError"), Boolean)
        Me.AmountBox.Properties.ReadOnly = True
        Me.AmountBox.StyleController = Me.LayoutControl1
        Me.AmountBox.TabStop = False
        '
        'SMSActivatedCHK
        '
        resources.ApplyResources(Me.SMSActivatedCHK, "SMSActivatedCHK")
        Me.SMSActivatedCHK.BackColor = System.Drawing.Color.Transparent
        Me.SMSActivatedCHK.Name = "SMSActivatedCHK"
        Me.SMSActivatedCHK.UseVisualStyleBackColor = False
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = My.Resources.Resources._exit
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.StyleController = Me.LayoutControl1
        '
        'PrintActivateChk
        '
        resources.ApplyResources(Me.PrintActivateChk, "PrintActivateChk")
        Me.PrintActivateChk.BackColor = System.Drawing.Color.Transparent
        Me.PrintActivateChk.Name = "PrintActivateChk"
        Me.PrintActivateChk.UseVisualStyleBackColor = False
        '
        'DateBox
        '
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Iraani
        Me.DateBox.Editable = True
        Me.DateBox.EditValue = "1390/10/29"
        Me.DateBox.MiladiDate = New Date(2012, 1, 19, 0, 0, 0, 0)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ShamsiDate = "1390/10/29"
        '
        'StrCodeBox
        '
        resources.ApplyResources(Me.StrCodeBox, "StrCodeBox")
        Me.StrCodeBox.EnterMoveNextControl = True
        Me.StrCodeBox.Name = "StrCodeBox"
        Me.StrCodeBox.Properties.MaxLength = 13
        Me.StrCodeBox.StyleController = Me.LayoutControl1
        '
        'SabtBtn
        '
        resources.ApplyResources(Me.SabtBtn, "SabtBtn")
        Me.SabtBtn.ImageOptions.Image = My.Resources.Resources.save_share
        Me.SabtBtn.Name = "SabtBtn"
        Me.SabtBtn.StyleController = Me.LayoutControl1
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
        'MainPanel
        '
        resources.ApplyResources(Me.MainPanel, "MainPanel")
        Me.MainPanel.Controls.Add(Me.DocControlPanel)
        Me.MainPanel.Name = "MainPanel"
        '
        'DocControlPanel
        '
        Me.DocControlPanel.AllowTouchScroll = True
        resources.ApplyResources(Me.DocControlPanel, "DocControlPanel")
        Me.DocControlPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.DocControlPanel.FireScrollEventOnMouseWheel = True
        Me.DocControlPanel.InvertTouchScroll = True
        Me.DocControlPanel.Name = "DocControlPanel"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.DocTypeList)
        resources.ApplyResources(Me.PanelControl1, "PanelControl1")
        Me.PanelControl1.Name = "PanelControl1"
        '
        'DocTypeList
        '
        resources.ApplyResources(Me.DocTypeList, "DocTypeList")
        Me.DocTypeList.FormattingEnabled = True
        Me.DocTypeList.Items.AddRange(New Object() {resources.GetString("DocTypeList.Items"), resources.GetString("DocTypeList.Items1"), resources.GetString("DocTypeList.Items2"), resources.GetString("DocTypeList.Items3"), resources.GetString("DocTypeList.Items4"), resources.GetString("DocTypeList.Items5"), resources.GetString("DocTypeList.Items6"), resources.GetString("DocTypeList.Items7"), resources.GetString("DocTypeList.Items8"), resources.GetString("DocTypeList.Items9"), resources.GetString("DocTypeList.Items10")})
        Me.DocTypeList.Name = "DocTypeList"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem3, Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlItem11, Me.LayoutControlItem12, Me.LayoutControlGroup2, Me.TempSaveLay})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(708, 656)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.MainPanel
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 100)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(688, 457)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.PanelControl1
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 557)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(0, 39)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(5, 39)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(688, 39)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.SabtBtn
        Me.LayoutControlItem9.Location = New System.Drawing.Point(538, 596)
        Me.LayoutControlItem9.MaxSize = New System.Drawing.Size(150, 40)
        Me.LayoutControlItem9.MinSize = New System.Drawing.Size(150, 40)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(150, 40)
        Me.LayoutControlItem9.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.CancelBtn
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 596)
        Me.LayoutControlItem10.MaxSize = New System.Drawing.Size(132, 40)
        Me.LayoutControlItem10.MinSize = New System.Drawing.Size(132, 40)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(132, 40)
        Me.LayoutControlItem10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.PrintActivateChk
        Me.LayoutControlItem11.Location = New System.Drawing.Point(286, 596)
        Me.LayoutControlItem11.MaxSize = New System.Drawing.Size(102, 29)
        Me.LayoutControlItem11.MinSize = New System.Drawing.Size(102, 29)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(102, 40)
        Me.LayoutControlItem11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.SMSActivatedCHK
        Me.LayoutControlItem12.Location = New System.Drawing.Point(132, 596)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(154, 40)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.CommentLay, Me.DateLay, Me.StrCodeLay, Me.NumCodeLay, Me.RemainLay, Me.ProjectLay})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(688, 100)
        resources.ApplyResources(Me.LayoutControlGroup2, "LayoutControlGroup2")
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(145, 0)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(322, 26)
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.Location = New System.Drawing.Point(467, 0)
        Me.DateLay.MaxSize = New System.Drawing.Size(197, 0)
        Me.DateLay.MinSize = New System.Drawing.Size(197, 20)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(197, 26)
        Me.DateLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.DateLay, "DateLay")
        Me.DateLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'StrCodeLay
        '
        Me.StrCodeLay.Control = Me.StrCodeBox
        Me.StrCodeLay.Location = New System.Drawing.Point(306, 26)
        Me.StrCodeLay.Name = "StrCodeLay"
        Me.StrCodeLay.Size = New System.Drawing.Size(161, 26)
        resources.ApplyResources(Me.StrCodeLay, "StrCodeLay")
        Me.StrCodeLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'NumCodeLay
        '
        Me.NumCodeLay.Control = Me.NumCodeBox
        Me.NumCodeLay.Location = New System.Drawing.Point(467, 26)
        Me.NumCodeLay.MaxSize = New System.Drawing.Size(197, 26)
        Me.NumCodeLay.MinSize = New System.Drawing.Size(197, 26)
        Me.NumCodeLay.Name = "NumCodeLay"
        Me.NumCodeLay.Size = New System.Drawing.Size(197, 26)
        Me.NumCodeLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.NumCodeLay, "NumCodeLay")
        Me.NumCodeLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'RemainLay
        '
        Me.RemainLay.AppearanceItemCaption.Options.UseTextOptions = True
        Me.RemainLay.AppearanceItemCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.RemainLay.Control = Me.AmountBox
        Me.RemainLay.Location = New System.Drawing.Point(0, 0)
        Me.RemainLay.MaxSize = New System.Drawing.Size(145, 52)
        Me.RemainLay.MinSize = New System.Drawing.Size(145, 52)
        Me.RemainLay.Name = "RemainLay"
        Me.RemainLay.Size = New System.Drawing.Size(145, 52)
        Me.RemainLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.RemainLay, "RemainLay")
        Me.RemainLay.TextLocation = DevExpress.Utils.Locations.Bottom
        Me.RemainLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'ProjectLay
        '
        Me.ProjectLay.Control = Me.ProjectCmb
        Me.ProjectLay.Location = New System.Drawing.Point(145, 26)
        Me.ProjectLay.Name = "ProjectLay"
        Me.ProjectLay.Size = New System.Drawing.Size(161, 26)
        resources.ApplyResources(Me.ProjectLay, "ProjectLay")
        Me.ProjectLay.TextSize = New System.Drawing.Size(70, 17)
        '
        'TempSaveLay
        '
        Me.TempSaveLay.Control = Me.Tempbtn
        Me.TempSaveLay.Location = New System.Drawing.Point(388, 596)
        Me.TempSaveLay.MaxSize = New System.Drawing.Size(150, 40)
        Me.TempSaveLay.MinSize = New System.Drawing.Size(150, 40)
        Me.TempSaveLay.Name = "TempSaveLay"
        Me.TempSaveLay.Size = New System.Drawing.Size(150, 40)
        Me.TempSaveLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.TempSaveLay, "TempSaveLay")
        Me.TempSaveLay.TextSize = New System.Drawing.Size(0, 0)
        Me.TempSaveLay.TextVisible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ردیفجدیدToolStripMenuItem, Me.نمایشToolStripMenuItem, Me.عملیاتToolStripMenuItem, Me.عملیاتToolStripMenuItem1})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'ردیفجدیدToolStripMenuItem
        '
        Me.ردیفجدیدToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.اشخاصToolStripMenuItem, Me.اشخاصبازاریابToolStripMenuItem, Me.صندوقToolStripMenuItem, Me.چکهاToolStripMenuItem, Me.بانکToolStripMenuItem, Me.هزینهToolStripMenuItem, Me.قسطToolStripMenuItem, Me.متفرقهToolStripMenuItem, Me.بیشترToolStripMenuItem})
        Me.ردیفجدیدToolStripMenuItem.Name = "ردیفجدیدToolStripMenuItem"
        resources.ApplyResources(Me.ردیفجدیدToolStripMenuItem, "ردیفجدیدToolStripMenuItem")
        '
        'اشخاصToolStripMenuItem
        '
        Me.اشخاصToolStripMenuItem.Name = "اشخاصToolStripMenuItem"
        resources.ApplyResources(Me.اشخاصToolStripMenuItem, "اشخاصToolStripMenuItem")
        '
        'اشخاصبازاریابToolStripMenuItem
        '
        Me.اشخاصبازاریابToolStripMenuItem.Name = "اشخاصبازاریابToolStripMenuItem"
        resources.ApplyResources(Me.اشخاصبازاریابToolStripMenuItem, "اشخاصبازاریابToolStripMenuItem")
        '
        'صندوقToolStripMenuItem
        '
        Me.صندوقToolStripMenuItem.Name = "صندوقToolStripMenuItem"
        resources.ApplyResources(Me.صندوقToolStripMenuItem, "صندوقToolStripMenuItem")
        '
        'چکهاToolStripMenuItem
        '
        Me.چکهاToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.چکدریافتیToolStripMenuItem, Me.چکپرداختیToolStripMenuItem1, Me.خرجچکToolStripMenuItem1})
        Me.چکهاToolStripMenuItem.Name = "چکهاToolStripMenuItem"
        resources.ApplyResources(Me.چکهاToolStripMenuItem, "چکهاToolStripMenuItem")
        '
        'چکدریافتیToolStripMenuItem
        '
        Me.چکدریافتیToolStripMenuItem.Name = "چکدریافتیToolStripMenuItem"
        resources.ApplyResources(Me.چکدریافتیToolStripMenuItem, "چکدریافتیToolStripMenuItem")
        '
        'چکپرداختیToolStripMenuItem1
        '
        Me.چکپرداختیToolStripMenuItem1.Name = "چکپرداختیToolStripMenuItem1"
        resources.ApplyResources(Me.چکپرداختیToolStripMenuItem1, "چکپرداختیToolStripMenuItem1")
        '
        'خرجچکToolStripMenuItem1
        '
        Me.خرجچکToolStripMenuItem1.Name = "خرجچکToolStripMenuItem1"
        resources.ApplyResources(Me.خرجچکToolStripMenuItem1, "خرجچکToolStripMenuItem1")
        '
        'بانکToolStripMenuItem
        '
        Me.بانکToolStripMenuItem.Name = "بانکToolStripMenuItem"
        resources.ApplyResources(Me.بانکToolStripMenuItem, "بانکToolStripMenuItem")
        '
        'هزینهToolStripMenuItem
        '
        Me.هزینهToolStripMenuItem.Name = "هزینهToolStripMenuItem"
        resources.ApplyResources(Me.هزینهToolStripMenuItem, "هزینهToolStripMenuItem")
        '
        'قسطToolStripMenuItem
        '
        Me.قسطToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.دریافتToolStripMenuItem, Me.تسویهToolStripMenuItem, Me.ردیفسودToolStripMenuItem})
        Me.قسطToolStripMenuItem.Name = "قسطToolStripMenuItem"
        resources.ApplyResources(Me.قسطToolStripMenuItem, "قسطToolStripMenuItem")
        '
        'دریافتToolStripMenuItem
        '
        Me.دریافتToolStripMenuItem.Name = "دریافتToolStripMenuItem"
        resources.ApplyResources(Me.دریافتToolStripMenuItem, "دریافتToolStripMenuItem")
        '
        'تسویهToolStripMenuItem
        '
        Me.تسویهToolStripMenuItem.Name = "تسویهToolStripMenuItem"
        resources.ApplyResources(Me.تسویهToolStripMenuItem, "تسویهToolStripMenuItem")
        '
        'ردیفسودToolStripMenuItem
        '
        Me.ردیفسودToolStripMenuItem.Name = "ردیفسودToolStripMenuItem"
        resources.ApplyResources(Me.ردیفسودToolStripMenuItem, "ردیفسودToolStripMenuItem")
        '
        'متفرقهToolStripMenuItem
        '
        Me.متفرقهToolStripMenuItem.Name = "متفرقهToolStripMenuItem"
        resources.ApplyResources(Me.متفرقهToolStripMenuItem, "متفرقهToolStripMenuItem")
        '
        'بیشترToolStripMenuItem
        '
        Me.بیشترToolStripMenuItem.Name = "بیشترToolStripMenuItem"
        resources.ApplyResources(Me.بیشترToolStripMenuItem, "بیشترToolStripMenuItem")
        '
        'نمایشToolStripMenuItem
        '
        Me.نمایشToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.جمعکردنهمهردیفهاToolStripMenuItem, Me.بازکردنهمهردیفهاToolStripMenuItem})
        Me.نمایشToolStripMenuItem.Name = "نمایشToolStripMenuItem"
        resources.ApplyResources(Me.نمایشToolStripMenuItem, "نمایشToolStripMenuItem")
        '
        'جمعکردنهمهردیفهاToolStripMenuItem
        '
        Me.جمعکردنهمهردیفهاToolStripMenuItem.Name = "جمعکردنهمهردیفهاToolStripMenuItem"
        resources.ApplyResources(Me.جمعکردنهمهردیفهاToolStripMenuItem, "جمعکردنهمهردیفهاToolStripMenuItem")
        '
        'بازکردنهمهردیفهاToolStripMenuItem
        '
        Me.بازکردنهمهردیفهاToolStripMenuItem.Name = "بازکردنهمهردیفهاToolStripMenuItem"
        resources.ApplyResources(Me.بازکردنهمهردیفهاToolStripMenuItem, "بازکردنهمهردیفهاToolStripMenuItem")
        '
        'عملیاتToolStripMenuItem
        '
        Me.عملیاتToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectPrintLayoutM, Me.PrintLayoutsManagerM, Me.ToolStripSeparator1, Me.ایجادسندجدیدبعدازثبتToolStripMenuItem, Me.بستهشدنخودکارردیفهاToolStripMenuItem})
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
        'ایجادسندجدیدبعدازثبتToolStripMenuItem
        '
        Me.ایجادسندجدیدبعدازثبتToolStripMenuItem.CheckOnClick = True
        Me.ایجادسندجدیدبعدازثبتToolStripMenuItem.Name = "ایجادسندجدیدبعدازثبتToolStripMenuItem"
        resources.ApplyResources(Me.ایجادسندجدیدبعدازثبتToolStripMenuItem, "ایجادسندجدیدبعدازثبتToolStripMenuItem")
        '
        'بستهشدنخودکارردیفهاToolStripMenuItem
        '
        Me.بستهشدنخودکارردیفهاToolStripMenuItem.CheckOnClick = True
        Me.بستهشدنخودکارردیفهاToolStripMenuItem.Name = "بستهشدنخودکارردیفهاToolStripMenuItem"
        resources.ApplyResources(Me.بستهشدنخودکارردیفهاToolStripMenuItem, "بستهشدنخودکارردیفهاToolStripMenuItem")
        '
        'عملیاتToolStripMenuItem1
        '
        Me.عملیاتToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.کپیشرحردیفبرایهمهسندToolStripMenuItem, Me.اعمالشرحاتوماتیکبرایهمهردیفهاToolStripMenuItem, Me.استفادهازسیستمراحتسندToolStripMenuItem})
        Me.عملیاتToolStripMenuItem1.Name = "عملیاتToolStripMenuItem1"
        resources.ApplyResources(Me.عملیاتToolStripMenuItem1, "عملیاتToolStripMenuItem1")
        '
        'کپیشرحردیفبرایهمهسندToolStripMenuItem
        '
        Me.کپیشرحردیفبرایهمهسندToolStripMenuItem.Name = "کپیشرحردیفبرایهمهسندToolStripMenuItem"
        resources.ApplyResources(Me.کپیشرحردیفبرایهمهسندToolStripMenuItem, "کپیشرحردیفبرایهمهسندToolStripMenuItem")
        '
        'اعمالشرحاتوماتیکبرایهمهردیفهاToolStripMenuItem
        '
        Me.اعمالشرحاتوماتیکبرایهمهردیفهاToolStripMenuItem.Name = "اعمالشرحاتوماتیکبرایهمهردیفهاToolStripMenuItem"
        resources.ApplyResources(Me.اعمالشرحاتوماتیکبرایهمهردیفهاToolStripMenuItem, "اعمالشرحاتوماتیکبرایهمهردیفهاToolStripMenuItem")
        '
        'استفادهازسیستمراحتسندToolStripMenuItem
        '
        Me.استفادهازسیستمراحتسندToolStripMenuItem.Name = "استفادهازسیستمراحتسندToolStripMenuItem"
        resources.ApplyResources(Me.استفادهازسیستمراحتسندToolStripMenuItem, "استفادهازسیستمراحتسندToolStripMenuItem")
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'CurrencyRateEditCtrl1
        '
        Me.CurrencyRateEditCtrl1.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyRateEditCtrl1.CurrencyBaseRate1 = 0D
        Me.CurrencyRateEditCtrl1.CurrencyBaseRate2 = 0D
        Me.CurrencyRateEditCtrl1.CurrencyBaseRate3 = 0D
        Me.CurrencyRateEditCtrl1.CurrencyPart2Rate1 = 0D
        Me.CurrencyRateEditCtrl1.CurrencyPart2Rate2 = 0D
        Me.CurrencyRateEditCtrl1.CurrencyPart2Rate3 = 0D
        Me.CurrencyRateEditCtrl1.Editable = True
        resources.ApplyResources(Me.CurrencyRateEditCtrl1, "CurrencyRateEditCtrl1")
        Me.CurrencyRateEditCtrl1.Name = "CurrencyRateEditCtrl1"
        Me.CurrencyRateEditCtrl1.TabStop = False
        '
        'DocumentForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBtn
        Me.Controls.Add(Me.CurrencyRateEditCtrl1)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DocumentForm"
        Me.ShowInTaskbar = False
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.DocControlPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RemainLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents ردیفجدیدToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اشخاصToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents هزینهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents بانکToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents صندوقToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents قسطToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents دریافتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents تسویهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ردیفسودToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چکهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چکدریافتیToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents چکپرداختیToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents خرجچکToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents نمایشToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents جمعکردنهمهردیفهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents بازکردنهمهردیفهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents PrintActivateChk As System.Windows.Forms.CheckBox
    Friend WithEvents عملیاتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectPrintLayoutM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintLayoutsManagerM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents متفرقهToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ایجادسندجدیدبعدازثبتToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents بستهشدنخودکارردیفهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents عملیاتToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents کپیشرحردیفبرایهمهسندToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents اعمالشرحاتوماتیکبرایهمهردیفهاToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents بیشترToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents استفادهازسیستمراحتسندToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NumCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StrCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateBox As PelvaVel.DateBoxPro
    Friend WithEvents SMSActivatedCHK As System.Windows.Forms.CheckBox
    Friend WithEvents اشخاصبازاریابToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents DocControlPanel As DevExpress.XtraEditors.PanelControl
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StrCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CurrencyRateEditCtrl1 As CurrencyRateEditCtrl
    Friend WithEvents RemainLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ProjectCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ProjectLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Tempbtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TempSaveLay As DevExpress.XtraLayout.LayoutControlItem
End Class
