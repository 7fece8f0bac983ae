<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheckOUTDocRowCTRL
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
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CheckOUTDocRowCTRL))
        Me.CheckCommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.CurrencyChangeBottonCtrl1 = New Belroro.net.CurrencyChangeBottonCtrl()
        Me.AmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.PrintActivateChk = New System.Windows.Forms.CheckBox()
        Me.DateBox = New PelvaVel.DateBoxPro()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.BelongToCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.StatCMB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.BanksNameCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.NumberBox = New DevExpress.XtraEditors.TextEdit()
        Me.DocPanel = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumberLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BanksNameLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BelongToLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CheckCommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StatLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PrintActivateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.CheckCommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BelongToCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksNameCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksNameLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BelongToLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckCommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintActivateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckCommentBox
        '
        Me.CheckCommentBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckCommentBox.EnterMoveNextControl = True
        Me.CheckCommentBox.Location = New System.Drawing.Point(598, 55)
        Me.CheckCommentBox.Name = "CheckCommentBox"
        Me.CheckCommentBox.Size = New System.Drawing.Size(268, 22)
        Me.CheckCommentBox.StyleController = Me.MainLayout
        Me.CheckCommentBox.TabIndex = 4
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.CurrencyChangeBottonCtrl1)
        Me.MainLayout.Controls.Add(Me.AmountBox)
        Me.MainLayout.Controls.Add(Me.PrintActivateChk)
        Me.MainLayout.Controls.Add(Me.DateBox)
        Me.MainLayout.Controls.Add(Me.CommentBox)
        Me.MainLayout.Controls.Add(Me.BelongToCMB)
        Me.MainLayout.Controls.Add(Me.StatCMB)
        Me.MainLayout.Controls.Add(Me.BanksNameCMB)
        Me.MainLayout.Controls.Add(Me.NumberBox)
        Me.MainLayout.Controls.Add(Me.CheckCommentBox)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.MainLayout.OptionsView.FitControlsToDisplayAreaHeight = False
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.DocPanel
        Me.MainLayout.Size = New System.Drawing.Size(932, 92)
        Me.MainLayout.TabIndex = 70
        Me.MainLayout.Text = "LayoutControl1"
        '
        'CurrencyChangeBottonCtrl1
        '
        Me.CurrencyChangeBottonCtrl1.AmountBox = Me.AmountBox
        Me.CurrencyChangeBottonCtrl1.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = Nothing
        Me.CurrencyChangeBottonCtrl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CurrencyChangeBottonCtrl1.Location = New System.Drawing.Point(381, 55)
        Me.CurrencyChangeBottonCtrl1.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyChangeBottonCtrl1.Margin = New System.Windows.Forms.Padding(4)
        Me.CurrencyChangeBottonCtrl1.Name = "CurrencyChangeBottonCtrl1"
        Me.CurrencyChangeBottonCtrl1.Size = New System.Drawing.Size(26, 25)
        Me.CurrencyChangeBottonCtrl1.TabIndex = 1
        Me.CurrencyChangeBottonCtrl1.TabStop = False
        '
        'AmountBox
        '
        Me.AmountBox.EditValue = ""
        Me.AmountBox.EnterMoveNextControl = True
        Me.AmountBox.Location = New System.Drawing.Point(411, 55)
        Me.AmountBox.Name = "AmountBox"
        Me.AmountBox.Properties.Appearance.BackColor = System.Drawing.Color.LightSalmon
        Me.AmountBox.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.AmountBox.Properties.Appearance.Options.UseBackColor = True
        Me.AmountBox.Properties.Appearance.Options.UseForeColor = True
        Me.AmountBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Default
        Me.AmountBox.Properties.Mask.EditMask = "c"
        Me.AmountBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.AmountBox.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.AmountBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AmountBox.Size = New System.Drawing.Size(153, 22)
        Me.AmountBox.StyleController = Me.MainLayout
        Me.AmountBox.TabIndex = 5
        '
        'PrintActivateChk
        '
        Me.PrintActivateChk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PrintActivateChk.BackColor = System.Drawing.Color.Transparent
        Me.PrintActivateChk.Location = New System.Drawing.Point(205, 55)
        Me.PrintActivateChk.Name = "PrintActivateChk"
        Me.PrintActivateChk.Size = New System.Drawing.Size(27, 25)
        Me.PrintActivateChk.TabIndex = 7
        Me.PrintActivateChk.TabStop = False
        Me.PrintActivateChk.Text = "چاپ فعال"
        Me.PrintActivateChk.UseVisualStyleBackColor = False
        '
        'DateBox
        '
        Me.DateBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.DateBox.Editable = True
        Me.DateBox.EditValue = "1397/01/31"
        Me.DateBox.Location = New System.Drawing.Point(181, 29)
        Me.DateBox.Margin = New System.Windows.Forms.Padding(4)
        Me.DateBox.MiladiDate = New Date(2018, 4, 20, 0, 0, 0, 0)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ShamsiDate = "1397/01/31"
        Me.DateBox.Size = New System.Drawing.Size(137, 22)
        Me.DateBox.TabIndex = 2
        '
        'CommentBox
        '
        Me.CommentBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Location = New System.Drawing.Point(236, 55)
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.NullText = "{شرح اتوماتیک}"
        Me.CommentBox.Size = New System.Drawing.Size(74, 22)
        Me.CommentBox.StyleController = Me.MainLayout
        Me.CommentBox.TabIndex = 6
        '
        'BelongToCMB
        '
        Me.BelongToCMB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BelongToCMB.EnterMoveNextControl = True
        Me.BelongToCMB.Location = New System.Drawing.Point(581, 29)
        Me.BelongToCMB.Name = "BelongToCMB"
        Me.BelongToCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.BelongToCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.BelongToCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BelongToCMB.Properties.NullText = "نام حساب مورد نظر"
        Me.BelongToCMB.Properties.PopupView = Me.GridLookUpEdit1View
        Me.BelongToCMB.Size = New System.Drawing.Size(289, 22)
        Me.BelongToCMB.StyleController = Me.MainLayout
        Me.BelongToCMB.TabIndex = 0
        Me.BelongToCMB.ToolTipTitle = "مانده حساب"
        '
        'GridLookUpEdit1View
        '
        Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
        Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'StatCMB
        '
        Me.StatCMB.EditValue = "بدهکار"
        Me.StatCMB.EnterMoveNextControl = True
        Me.StatCMB.Location = New System.Drawing.Point(5, 55)
        Me.StatCMB.Name = "StatCMB"
        Me.StatCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.StatCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.StatCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.StatCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.StatCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.StatCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.StatCMB.Properties.AutoHeight = False
        Me.StatCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.StatCMB.Properties.Items.AddRange(New Object() {"بدهکار", "بستانکار"})
        Me.StatCMB.Properties.ReadOnly = True
        Me.StatCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.StatCMB.Size = New System.Drawing.Size(141, 25)
        Me.StatCMB.StyleController = Me.MainLayout
        Me.StatCMB.TabIndex = 8
        Me.StatCMB.TabStop = False
        '
        'BanksNameCMB
        '
        Me.BanksNameCMB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BanksNameCMB.EnterMoveNextControl = True
        Me.BanksNameCMB.Location = New System.Drawing.Point(381, 29)
        Me.BanksNameCMB.Name = "BanksNameCMB"
        Me.BanksNameCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.BanksNameCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.BanksNameCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.BanksNameCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.BanksNameCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.BanksNameCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.BanksNameCMB.Properties.AutoSearchColumnIndex = 1
        Me.BanksNameCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BanksNameCMB.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.BanksNameCMB.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AccountSysCode", "", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AccountNo", "شماره حساب", 20, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "نام بانک", 40, DevExpress.Utils.FormatType.None, "", True, DevExpress.Utils.HorzAlignment.Near, DevExpress.Data.ColumnSortOrder.None, DevExpress.Utils.DefaultBoolean.[Default])})
        Me.BanksNameCMB.Properties.DisplayMember = "Title"
        Me.BanksNameCMB.Properties.HeaderClickMode = DevExpress.XtraEditors.Controls.HeaderClickMode.AutoSearch
        Me.BanksNameCMB.Properties.NullText = "نام بانک و شعبه"
        Me.BanksNameCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.BanksNameCMB.Properties.ValueMember = "AccountSysCode"
        Me.BanksNameCMB.Size = New System.Drawing.Size(165, 22)
        Me.BanksNameCMB.StyleController = Me.MainLayout
        Me.BanksNameCMB.TabIndex = 1
        '
        'NumberBox
        '
        Me.NumberBox.EditValue = "0"
        Me.NumberBox.EnterMoveNextControl = True
        Me.NumberBox.Location = New System.Drawing.Point(5, 29)
        Me.NumberBox.Name = "NumberBox"
        Me.NumberBox.Properties.Mask.EditMask = "f0"
        Me.NumberBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.NumberBox.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.NumberBox.Size = New System.Drawing.Size(101, 22)
        Me.NumberBox.StyleController = Me.MainLayout
        Me.NumberBox.TabIndex = 3
        '
        'DocPanel
        '
        ButtonImageOptions1.Image = CType(resources.GetObject("ButtonImageOptions1.Image"), System.Drawing.Image)
        Me.DocPanel.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Close", False, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.DocPanel.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.DocPanel.ExpandButtonVisible = True
        Me.DocPanel.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.DocPanel.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.DateLay, Me.NumberLay, Me.BanksNameLay, Me.BelongToLay, Me.CheckCommentLay, Me.StatLay, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.PrintActivateLay, Me.CommentLay})
        Me.DocPanel.Name = "DocPanel"
        Me.DocPanel.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.DocPanel.Size = New System.Drawing.Size(932, 85)
        Me.DocPanel.Text = " "
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.Location = New System.Drawing.Point(176, 0)
        Me.DateLay.MaxSize = New System.Drawing.Size(200, 0)
        Me.DateLay.MinSize = New System.Drawing.Size(200, 21)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(200, 26)
        Me.DateLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.DateLay.Text = "تاریخ چک"
        Me.DateLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.DateLay.TextSize = New System.Drawing.Size(54, 17)
        Me.DateLay.TextToControlDistance = 5
        '
        'NumberLay
        '
        Me.NumberLay.Control = Me.NumberBox
        Me.NumberLay.Location = New System.Drawing.Point(0, 0)
        Me.NumberLay.Name = "NumberLay"
        Me.NumberLay.Size = New System.Drawing.Size(176, 26)
        Me.NumberLay.Text = "شماره چک"
        Me.NumberLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.NumberLay.TextSize = New System.Drawing.Size(66, 17)
        Me.NumberLay.TextToControlDistance = 5
        '
        'BanksNameLay
        '
        Me.BanksNameLay.Control = Me.BanksNameCMB
        Me.BanksNameLay.Location = New System.Drawing.Point(376, 0)
        Me.BanksNameLay.MaxSize = New System.Drawing.Size(300, 26)
        Me.BanksNameLay.MinSize = New System.Drawing.Size(200, 26)
        Me.BanksNameLay.Name = "BanksNameLay"
        Me.BanksNameLay.Size = New System.Drawing.Size(200, 26)
        Me.BanksNameLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.BanksNameLay.Text = "بانک"
        Me.BanksNameLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.BanksNameLay.TextSize = New System.Drawing.Size(26, 17)
        Me.BanksNameLay.TextToControlDistance = 5
        '
        'BelongToLay
        '
        Me.BelongToLay.Control = Me.BelongToCMB
        Me.BelongToLay.Location = New System.Drawing.Point(576, 0)
        Me.BelongToLay.MaxSize = New System.Drawing.Size(500, 26)
        Me.BelongToLay.MinSize = New System.Drawing.Size(300, 26)
        Me.BelongToLay.Name = "BelongToLay"
        Me.BelongToLay.Size = New System.Drawing.Size(350, 26)
        Me.BelongToLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.BelongToLay.Text = "متعلق به"
        Me.BelongToLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.BelongToLay.TextSize = New System.Drawing.Size(52, 17)
        Me.BelongToLay.TextToControlDistance = 5
        '
        'CheckCommentLay
        '
        Me.CheckCommentLay.Control = Me.CheckCommentBox
        Me.CheckCommentLay.Location = New System.Drawing.Point(593, 26)
        Me.CheckCommentLay.Name = "CheckCommentLay"
        Me.CheckCommentLay.Size = New System.Drawing.Size(333, 29)
        Me.CheckCommentLay.Text = "شرح چک"
        Me.CheckCommentLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.CheckCommentLay.TextSize = New System.Drawing.Size(56, 17)
        Me.CheckCommentLay.TextToControlDistance = 5
        '
        'StatLay
        '
        Me.StatLay.Control = Me.StatCMB
        Me.StatLay.Location = New System.Drawing.Point(0, 26)
        Me.StatLay.MaxSize = New System.Drawing.Size(200, 0)
        Me.StatLay.MinSize = New System.Drawing.Size(200, 26)
        Me.StatLay.Name = "StatLay"
        Me.StatLay.Size = New System.Drawing.Size(200, 29)
        Me.StatLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.StatLay.Text = "تشخیص"
        Me.StatLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.StatLay.TextSize = New System.Drawing.Size(50, 17)
        Me.StatLay.TextToControlDistance = 5
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.AmountBox
        Me.LayoutControlItem1.Location = New System.Drawing.Point(406, 26)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(0, 26)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(135, 26)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(187, 29)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.Text = "مبلغ"
        Me.LayoutControlItem1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(25, 17)
        Me.LayoutControlItem1.TextToControlDistance = 5
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.CurrencyChangeBottonCtrl1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(376, 26)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(30, 0)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(30, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(30, 29)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'PrintActivateLay
        '
        Me.PrintActivateLay.Control = Me.PrintActivateChk
        Me.PrintActivateLay.Location = New System.Drawing.Point(200, 26)
        Me.PrintActivateLay.Name = "PrintActivateLay"
        Me.PrintActivateLay.Size = New System.Drawing.Size(31, 29)
        Me.PrintActivateLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.PrintActivateLay.TextSize = New System.Drawing.Size(0, 0)
        Me.PrintActivateLay.TextToControlDistance = 0
        Me.PrintActivateLay.TextVisible = False
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(231, 26)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(145, 29)
        Me.CommentLay.Text = "شرح ردیف"
        Me.CommentLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.CommentLay.TextSize = New System.Drawing.Size(62, 17)
        Me.CommentLay.TextToControlDistance = 5
        '
        'CheckOUTDocRowCTRL
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.MainLayout)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "CheckOUTDocRowCTRL"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(932, 92)
        CType(Me.CheckCommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BelongToCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksNameCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksNameLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BelongToLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckCommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintActivateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CheckCommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NumberBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents AmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BanksNameCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents StatCMB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents PrintActivateChk As System.Windows.Forms.CheckBox
    Friend WithEvents BelongToCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CurrencyChangeBottonCtrl1 As Belroro.net.CurrencyChangeBottonCtrl
    Friend WithEvents DateBox As PelvaVel.DateBoxPro
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents DocPanel As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StatLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumberLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BanksNameLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BelongToLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CheckCommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PrintActivateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
End Class
