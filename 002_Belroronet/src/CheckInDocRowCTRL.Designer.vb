<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CheckInDocRowCTRL
    Inherits DevExpress.XtraEditors.XtraUserControl

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

#Region "InitialBomponent"
    Friend WithEvents HesabNoBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckCommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NumberBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents AmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StatCMB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BanksName As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BelongToCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CurrencyChangeBottonCtrl1 As CurrencyChangeBottonCtrl
    Friend WithEvents DateBox As PelvaVel.DateBoxPro
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents DocPanel As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents BelongToLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BanksNameLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CheckCommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StatLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents HesabNoLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumberLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SayadiCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents IsTransferredCHK As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SayadiInquiryStatusCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
#End Region
#Region "ControlDesign"

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CheckInDocRowCTRL))
        Me.HesabNoBox = New DevExpress.XtraEditors.TextEdit
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.CurrencyChangeBottonCtrl1 = New Belroro.net.CurrencyChangeBottonCtrl()
        Me.AmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.DateBox = New PelvaVel.DateBoxPro()
        Me.StatCMB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.BelongToCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BanksName = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CheckCommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.NumberBox = New DevExpress.XtraEditors.TextEdit()
        Me.DocPanel = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.BanksNameLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CheckCommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BelongToLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.HesabNoLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumberLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StatLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.IsTransferredCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SayadiCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SayadiInquiryStatusCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.HesabNoBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BelongToCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckCommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksNameLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckCommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BelongToLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HesabNoLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IsTransferredCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SayadiCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SayadiInquiryStatusCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HesabNoBox
        '
        Me.HesabNoBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HesabNoBox.EnterMoveNextControl = True
        Me.HesabNoBox.Location = New System.Drawing.Point(421, 29)
        Me.HesabNoBox.Name = "HesabNoBox"
        Me.HesabNoBox.Size = New System.Drawing.Size(65, 22)
        Me.HesabNoBox.StyleController = Me.MainLayout
        Me.HesabNoBox.TabIndex = 2
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.SayadiInquiryStatusCMB)
        Me.MainLayout.Controls.Add(Me.SayadiCodeBox)
        Me.MainLayout.Controls.Add(Me.IsTransferredCHK)
        Me.MainLayout.Controls.Add(Me.CurrencyChangeBottonCtrl1)
        Me.MainLayout.Controls.Add(Me.AmountBox)
        Me.MainLayout.Controls.Add(Me.DateBox)
        Me.MainLayout.Controls.Add(Me.StatCMB)
        Me.MainLayout.Controls.Add(Me.CommentBox)
        Me.MainLayout.Controls.Add(Me.HesabNoBox)
        Me.MainLayout.Controls.Add(Me.BelongToCMB)
        Me.MainLayout.Controls.Add(Me.BanksName)
        Me.MainLayout.Controls.Add(Me.CheckCommentBox)
        Me.MainLayout.Controls.Add(Me.NumberBox)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(1108, 0, 812, 500)
        Me.MainLayout.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.MainLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.MainLayout.OptionsView.FitControlsToDisplayAreaHeight = False
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.DocPanel
        Me.MainLayout.Size = New System.Drawing.Size(1198, 117)
        Me.MainLayout.TabIndex = 70
        Me.MainLayout.Text = "LayoutControl1"
        '
        'CurrencyChangeBottonCtrl1
        '
        Me.CurrencyChangeBottonCtrl1.AmountBox = Me.AmountBox
        Me.CurrencyChangeBottonCtrl1.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = Nothing
        Me.CurrencyChangeBottonCtrl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CurrencyChangeBottonCtrl1.Location = New System.Drawing.Point(552, 55)
        Me.CurrencyChangeBottonCtrl1.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyChangeBottonCtrl1.Margin = New System.Windows.Forms.Padding(4)
        Me.CurrencyChangeBottonCtrl1.Name = "CurrencyChangeBottonCtrl1"
        Me.CurrencyChangeBottonCtrl1.Size = New System.Drawing.Size(26, 22)
        Me.CurrencyChangeBottonCtrl1.TabIndex = 7
        Me.CurrencyChangeBottonCtrl1.TabStop = False
        '
        'AmountBox
        '
        Me.AmountBox.EditValue = ""
        Me.AmountBox.EnterMoveNextControl = True
        Me.AmountBox.Location = New System.Drawing.Point(582, 55)
        Me.AmountBox.Name = "AmountBox"
        Me.AmountBox.Properties.Appearance.BackColor = System.Drawing.Color.LightSalmon
        Me.AmountBox.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.AmountBox.Properties.Appearance.Options.UseBackColor = True
        Me.AmountBox.Properties.Appearance.Options.UseForeColor = True
        Me.AmountBox.Properties.AutoHeight = False
        Me.AmountBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.AmountBox.Properties.Mask.EditMask = "c"
        Me.AmountBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.AmountBox.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.AmountBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AmountBox.Size = New System.Drawing.Size(143, 22)
        Me.AmountBox.StyleController = Me.MainLayout
        Me.AmountBox.TabIndex = 6
        '
        'DateBox
        '
        Me.DateBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.DateBox.Editable = True
        Me.DateBox.EditValue = "1397/01/31"
        Me.DateBox.Location = New System.Drawing.Point(218, 29)
        Me.DateBox.Margin = New System.Windows.Forms.Padding(4)
        Me.DateBox.MiladiDate = New Date(2018, 4, 20, 0, 0, 0, 0)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ShamsiDate = "1397/01/31"
        Me.DateBox.Size = New System.Drawing.Size(140, 22)
        Me.DateBox.TabIndex = 3
        '
        'StatCMB
        '
        Me.StatCMB.EditValue = "بدهکار"
        Me.StatCMB.EnterMoveNextControl = True
        Me.StatCMB.Location = New System.Drawing.Point(5, 55)
        Me.StatCMB.Name = "StatCMB"
        Me.StatCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.StatCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.StatCMB.Properties.AutoHeight = False
        Me.StatCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.StatCMB.Properties.Items.AddRange(New Object() {"بدهکار", "بستانکار"})
        Me.StatCMB.Properties.ReadOnly = True
        Me.StatCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.StatCMB.Size = New System.Drawing.Size(141, 22)
        Me.StatCMB.StyleController = Me.MainLayout
        Me.StatCMB.TabIndex = 8
        Me.StatCMB.TabStop = False
        '
        'CommentBox
        '
        Me.CommentBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Location = New System.Drawing.Point(205, 55)
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.NullText = "{شرح اتوماتیک}"
        Me.CommentBox.Size = New System.Drawing.Size(276, 22)
        Me.CommentBox.StyleController = Me.MainLayout
        Me.CommentBox.TabIndex = 8
        '
        'BelongToCMB
        '
        Me.BelongToCMB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BelongToCMB.EnterMoveNextControl = True
        Me.BelongToCMB.Location = New System.Drawing.Point(759, 29)
        Me.BelongToCMB.Name = "BelongToCMB"
        Me.BelongToCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.BelongToCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.BelongToCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BelongToCMB.Properties.NullText = "نام حساب مورد نظر"
        Me.BelongToCMB.Properties.PopupView = Me.GridLookUpEdit1View
        Me.BelongToCMB.Size = New System.Drawing.Size(377, 22)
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
        'BanksName
        '
        Me.BanksName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BanksName.EditValue = ""
        Me.BanksName.EnterMoveNextControl = True
        Me.BanksName.Location = New System.Drawing.Point(577, 29)
        Me.BanksName.Name = "BanksName"
        Me.BanksName.Properties.Appearance.Options.UseTextOptions = True
        Me.BanksName.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.BanksName.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.BanksName.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.BanksName.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.BanksName.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.BanksName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.BanksName.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.BanksName.Size = New System.Drawing.Size(147, 22)
        Me.BanksName.StyleController = Me.MainLayout
        Me.BanksName.TabIndex = 1
        '
        'CheckCommentBox
        '
        Me.CheckCommentBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckCommentBox.EnterMoveNextControl = True
        Me.CheckCommentBox.Location = New System.Drawing.Point(759, 55)
        Me.CheckCommentBox.Name = "CheckCommentBox"
        Me.CheckCommentBox.Size = New System.Drawing.Size(373, 22)
        Me.CheckCommentBox.StyleController = Me.MainLayout
        Me.CheckCommentBox.TabIndex = 5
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
        Me.NumberBox.Size = New System.Drawing.Size(138, 22)
        Me.NumberBox.StyleController = Me.MainLayout
        Me.NumberBox.TabIndex = 4
        '
        'DocPanel
        '
        ButtonImageOptions1.Image = CType(resources.GetObject("ButtonImageOptions1.Image"), System.Drawing.Image)
        Me.DocPanel.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Close", False, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.PushButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.DocPanel.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.DocPanel.ExpandButtonVisible = True
        Me.DocPanel.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.DocPanel.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.BanksNameLay, Me.CheckCommentLay, Me.CommentLay, Me.BelongToLay, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.HesabNoLay, Me.NumberLay, Me.DateLay, Me.StatLay, Me.LayoutControlItem1, Me.LayoutControlItem4, Me.LayoutControlItem5})
        Me.DocPanel.Name = "Root"
        Me.DocPanel.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.DocPanel.Size = New System.Drawing.Size(1198, 108)
        Me.DocPanel.Text = " "
        '
        'BanksNameLay
        '
        Me.BanksNameLay.Control = Me.BanksName
        Me.BanksNameLay.Location = New System.Drawing.Point(572, 0)
        Me.BanksNameLay.Name = "BanksNameLay"
        Me.BanksNameLay.Size = New System.Drawing.Size(182, 26)
        Me.BanksNameLay.Text = "بانک"
        Me.BanksNameLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.BanksNameLay.TextSize = New System.Drawing.Size(26, 17)
        Me.BanksNameLay.TextToControlDistance = 5
        '
        'CheckCommentLay
        '
        Me.CheckCommentLay.Control = Me.CheckCommentBox
        Me.CheckCommentLay.Location = New System.Drawing.Point(754, 26)
        Me.CheckCommentLay.MaxSize = New System.Drawing.Size(500, 26)
        Me.CheckCommentLay.MinSize = New System.Drawing.Size(300, 26)
        Me.CheckCommentLay.Name = "CheckCommentLay"
        Me.CheckCommentLay.Size = New System.Drawing.Size(438, 26)
        Me.CheckCommentLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.CheckCommentLay.Text = "شرح چک"
        Me.CheckCommentLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.CheckCommentLay.TextSize = New System.Drawing.Size(56, 17)
        Me.CheckCommentLay.TextToControlDistance = 5
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(200, 26)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(347, 26)
        Me.CommentLay.Text = "شرح ردیف"
        Me.CommentLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.CommentLay.TextSize = New System.Drawing.Size(62, 17)
        Me.CommentLay.TextToControlDistance = 5
        '
        'BelongToLay
        '
        Me.BelongToLay.Control = Me.BelongToCMB
        Me.BelongToLay.Location = New System.Drawing.Point(754, 0)
        Me.BelongToLay.MaxSize = New System.Drawing.Size(500, 26)
        Me.BelongToLay.MinSize = New System.Drawing.Size(300, 26)
        Me.BelongToLay.Name = "BelongToLay"
        Me.BelongToLay.Size = New System.Drawing.Size(438, 26)
        Me.BelongToLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.BelongToLay.Text = "متعلق به"
        Me.BelongToLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.BelongToLay.TextSize = New System.Drawing.Size(52, 17)
        Me.BelongToLay.TextToControlDistance = 5
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.AmountBox
        Me.LayoutControlItem2.Location = New System.Drawing.Point(577, 26)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(96, 26)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(177, 26)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.Text = "مبلغ"
        Me.LayoutControlItem2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(25, 17)
        Me.LayoutControlItem2.TextToControlDistance = 5
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.CurrencyChangeBottonCtrl1
        Me.LayoutControlItem3.Location = New System.Drawing.Point(547, 26)
        Me.LayoutControlItem3.MaxSize = New System.Drawing.Size(30, 0)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(30, 24)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(30, 26)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'HesabNoLay
        '
        Me.HesabNoLay.Control = Me.HesabNoBox
        Me.HesabNoLay.Location = New System.Drawing.Point(416, 0)
        Me.HesabNoLay.Name = "HesabNoLay"
        Me.HesabNoLay.Size = New System.Drawing.Size(156, 26)
        Me.HesabNoLay.Text = "شماره حساب"
        Me.HesabNoLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.HesabNoLay.TextSize = New System.Drawing.Size(82, 17)
        Me.HesabNoLay.TextToControlDistance = 5
        '
        'NumberLay
        '
        Me.NumberLay.Control = Me.NumberBox
        Me.NumberLay.Location = New System.Drawing.Point(0, 0)
        Me.NumberLay.Name = "NumberLay"
        Me.NumberLay.Size = New System.Drawing.Size(213, 26)
        Me.NumberLay.Text = "شماره چک"
        Me.NumberLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.NumberLay.TextSize = New System.Drawing.Size(66, 17)
        Me.NumberLay.TextToControlDistance = 5
        '
        'DateLay
        '
        Me.DateLay.Control = Me.DateBox
        Me.DateLay.Location = New System.Drawing.Point(213, 0)
        Me.DateLay.MinSize = New System.Drawing.Size(200, 21)
        Me.DateLay.Name = "DateLay"
        Me.DateLay.Size = New System.Drawing.Size(203, 26)
        Me.DateLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.DateLay.Text = "تاریخ چک"
        Me.DateLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.DateLay.TextSize = New System.Drawing.Size(54, 17)
        Me.DateLay.TextToControlDistance = 5
        '
        'StatLay
        '
        Me.StatLay.Control = Me.StatCMB
        Me.StatLay.Location = New System.Drawing.Point(0, 26)
        Me.StatLay.MaxSize = New System.Drawing.Size(200, 0)
        Me.StatLay.MinSize = New System.Drawing.Size(200, 26)
        Me.StatLay.Name = "StatLay"
        Me.StatLay.Size = New System.Drawing.Size(200, 26)
        Me.StatLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.StatLay.Text = "تشخیص"
        Me.StatLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.StatLay.TextSize = New System.Drawing.Size(50, 17)
        Me.StatLay.TextToControlDistance = 5
        '
        'IsTransferredCHK
        '
        Me.IsTransferredCHK.Location = New System.Drawing.Point(5, 81)
        Me.IsTransferredCHK.Name = "IsTransferredCHK"
        Me.IsTransferredCHK.Properties.Caption = "چک شخص ثالث(خرج شده)"
        Me.IsTransferredCHK.Size = New System.Drawing.Size(196, 21)
        Me.IsTransferredCHK.StyleController = Me.MainLayout
        Me.IsTransferredCHK.TabIndex = 11
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.IsTransferredCHK
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'SayadiCodeBox
        '
        Me.SayadiCodeBox.Location = New System.Drawing.Point(759, 81)
        Me.SayadiCodeBox.Name = "SayadiCodeBox"
        Me.SayadiCodeBox.Size = New System.Drawing.Size(341, 22)
        Me.SayadiCodeBox.StyleController = Me.MainLayout
        Me.SayadiCodeBox.TabIndex = 9
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.SayadiCodeBox
        Me.LayoutControlItem4.Location = New System.Drawing.Point(754, 52)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(438, 26)
        Me.LayoutControlItem4.Text = "شناسه صیادی"
        Me.LayoutControlItem4.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(88, 17)
        Me.LayoutControlItem4.TextToControlDistance = 5
        '
        'SayadiInquiryStatusCMB
        '
        Me.SayadiInquiryStatusCMB.Location = New System.Drawing.Point(205, 81)
        Me.SayadiInquiryStatusCMB.Name = "SayadiInquiryStatusCMB"
        Me.SayadiInquiryStatusCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SayadiInquiryStatusCMB.Size = New System.Drawing.Size(408, 22)
        Me.SayadiInquiryStatusCMB.StyleController = Me.MainLayout
        Me.SayadiInquiryStatusCMB.TabIndex = 10
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.SayadiInquiryStatusCMB
        Me.LayoutControlItem5.Location = New System.Drawing.Point(200, 52)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(554, 26)
        Me.LayoutControlItem5.Text = "استعلام وضعیت اعتباری"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(139, 17)
        '
        'CheckInDocRowCTRL
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.MainLayout)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "CheckInDocRowCTRL"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(1198, 117)
        CType(Me.HesabNoBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BelongToCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckCommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksNameLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckCommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BelongToLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HesabNoLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.IsTransferredCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SayadiCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SayadiInquiryStatusCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
