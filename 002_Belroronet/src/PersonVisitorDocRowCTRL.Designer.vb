<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PersonVisitorDocRowCTRL
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PersonVisitorDocRowCTRL))
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.Grid1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.OtherPriceTxtEditor = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.CostPercentEditor = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.GridLayoutManagerCTRL1 = New Belroro.net.GridLayoutManagerCTRL()
        Me.VisitorCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.StatCMB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CurrencyChangeBottonCtrl1 = New Belroro.net.CurrencyChangeBottonCtrl()
        Me.AmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.AccountsCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TotalBox = New DevExpress.XtraEditors.TextEdit()
        Me.DocPanel = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OtherPriceTxtEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CostPercentEditor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountsCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AppearanceTitle.Options.UseTextOptions = True
        Me.ToolTipController1.AppearanceTitle.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.ToolTipController1.AutoPopDelay = 2000
        Me.ToolTipController1.InitialDelay = 100
        Me.ToolTipController1.RoundRadius = 15
        Me.ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.TopLeft
        '
        'Grid1
        '
        Me.Grid1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Grid1.Location = New System.Drawing.Point(5, 122)
        Me.Grid1.MainView = Me.GridView1
        Me.Grid1.Name = "Grid1"
        Me.Grid1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.OtherPriceTxtEditor, Me.CostPercentEditor})
        Me.Grid1.Size = New System.Drawing.Size(1120, 217)
        Me.Grid1.TabIndex = 5
        Me.Grid1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.FooterPanel.BackColor = System.Drawing.Color.Black
        Me.GridView1.Appearance.FooterPanel.BackColor2 = System.Drawing.Color.Black
        Me.GridView1.Appearance.FooterPanel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GridView1.Appearance.FooterPanel.Options.UseBackColor = True
        Me.GridView1.Appearance.FooterPanel.Options.UseForeColor = True
        Me.GridView1.GridControl = Me.Grid1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsNavigation.UseTabKey = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'OtherPriceTxtEditor
        '
        Me.OtherPriceTxtEditor.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.OtherPriceTxtEditor.Appearance.Options.UseBackColor = True
        Me.OtherPriceTxtEditor.Appearance.Options.UseTextOptions = True
        Me.OtherPriceTxtEditor.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.OtherPriceTxtEditor.AutoHeight = False
        Me.OtherPriceTxtEditor.Mask.EditMask = "c"
        Me.OtherPriceTxtEditor.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.OtherPriceTxtEditor.Mask.UseMaskAsDisplayFormat = True
        Me.OtherPriceTxtEditor.Name = "OtherPriceTxtEditor"
        '
        'CostPercentEditor
        '
        Me.CostPercentEditor.AutoHeight = False
        Me.CostPercentEditor.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.CostPercentEditor.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.CostPercentEditor.Name = "CostPercentEditor"
        '
        'GridLayoutManagerCTRL1
        '
        Me.GridLayoutManagerCTRL1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.GridLayoutManagerCTRL1.BackColor = System.Drawing.Color.Transparent
        Me.GridLayoutManagerCTRL1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.GridLayoutManagerCTRL1.GL = Nothing
        Me.GridLayoutManagerCTRL1.GridControl = Me.Grid1
        Me.GridLayoutManagerCTRL1.GridInfoObject = Nothing
        Me.GridLayoutManagerCTRL1.GridLayoutMenu = Nothing
        Me.GridLayoutManagerCTRL1.GridMenuEnable = True
        Me.GridLayoutManagerCTRL1.GridMenuVisible = True
        Me.GridLayoutManagerCTRL1.GridView = Me.GridView1
        Me.GridLayoutManagerCTRL1.Location = New System.Drawing.Point(5, 81)
        Me.GridLayoutManagerCTRL1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GridLayoutManagerCTRL1.MenuArrangeMode = Belroro.net.GridLayoutManagerCTRL.MenuArrangeModeEnum.Horizental
        Me.GridLayoutManagerCTRL1.Name = "GridLayoutManagerCTRL1"
        Me.GridLayoutManagerCTRL1.NoAutoRowNo = False
        Me.GridLayoutManagerCTRL1.PrintMenu = Nothing
        Me.GridLayoutManagerCTRL1.PrintMenuVisible = False
        Me.GridLayoutManagerCTRL1.PrintMode = Belroro.net.GridLayoutManagerCTRL.PrintModeEnum.GridAutoMode
        Me.GridLayoutManagerCTRL1.RefreshMenuVisible = False
        Me.GridLayoutManagerCTRL1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.GridLayoutManagerCTRL1.RP = Nothing
        Me.GridLayoutManagerCTRL1.SearchMenuVisible = True
        Me.GridLayoutManagerCTRL1.Size = New System.Drawing.Size(1120, 37)
        Me.GridLayoutManagerCTRL1.TabIndex = 75
        Me.GridLayoutManagerCTRL1.TabStop = False
        '
        'VisitorCMB
        '
        Me.VisitorCMB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VisitorCMB.EnterMoveNextControl = True
        Me.VisitorCMB.Location = New System.Drawing.Point(323, 29)
        Me.VisitorCMB.Name = "VisitorCMB"
        Me.VisitorCMB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.VisitorCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis)})
        Me.VisitorCMB.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.VisitorCMB.Properties.DisplayMember = "Title"
        Me.VisitorCMB.Properties.NullText = "بازاریاب را انتخاب کنید"
        Me.VisitorCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.VisitorCMB.Properties.UseCtrlScroll = True
        Me.VisitorCMB.Properties.ValueMember = "AccountSysCode"
        Me.VisitorCMB.Size = New System.Drawing.Size(346, 22)
        Me.VisitorCMB.StyleController = Me.MainLayout
        Me.VisitorCMB.TabIndex = 1
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.Grid1)
        Me.MainLayout.Controls.Add(Me.CommentBox)
        Me.MainLayout.Controls.Add(Me.GridLayoutManagerCTRL1)
        Me.MainLayout.Controls.Add(Me.StatCMB)
        Me.MainLayout.Controls.Add(Me.VisitorCMB)
        Me.MainLayout.Controls.Add(Me.CurrencyChangeBottonCtrl1)
        Me.MainLayout.Controls.Add(Me.AccountsCMB)
        Me.MainLayout.Controls.Add(Me.AmountBox)
        Me.MainLayout.Controls.Add(Me.TotalBox)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.DocPanel
        Me.MainLayout.Size = New System.Drawing.Size(1130, 344)
        Me.MainLayout.TabIndex = 71
        Me.MainLayout.Text = "LayoutControl1"
        '
        'CommentBox
        '
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Location = New System.Drawing.Point(5, 29)
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.NullText = "{شرح اتوماتیک}"
        Me.CommentBox.Size = New System.Drawing.Size(249, 22)
        Me.CommentBox.StyleController = Me.MainLayout
        Me.CommentBox.TabIndex = 2
        '
        'StatCMB
        '
        Me.StatCMB.EditValue = "بدهکار"
        Me.StatCMB.EnterMoveNextControl = True
        Me.StatCMB.Location = New System.Drawing.Point(5, 55)
        Me.StatCMB.Name = "StatCMB"
        Me.StatCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.StatCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.StatCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.StatCMB.Properties.Items.AddRange(New Object() {"بدهکار", "بستانکار"})
        Me.StatCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.StatCMB.Size = New System.Drawing.Size(249, 22)
        Me.StatCMB.StyleController = Me.MainLayout
        Me.StatCMB.TabIndex = 4
        '
        'CurrencyChangeBottonCtrl1
        '
        Me.CurrencyChangeBottonCtrl1.AmountBox = Me.AmountBox
        Me.CurrencyChangeBottonCtrl1.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = Nothing
        Me.CurrencyChangeBottonCtrl1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.CurrencyChangeBottonCtrl1.Location = New System.Drawing.Point(738, 55)
        Me.CurrencyChangeBottonCtrl1.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyChangeBottonCtrl1.Margin = New System.Windows.Forms.Padding(4)
        Me.CurrencyChangeBottonCtrl1.Name = "CurrencyChangeBottonCtrl1"
        Me.CurrencyChangeBottonCtrl1.Size = New System.Drawing.Size(26, 22)
        Me.CurrencyChangeBottonCtrl1.TabIndex = 69
        Me.CurrencyChangeBottonCtrl1.TabStop = False
        '
        'AmountBox
        '
        Me.AmountBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AmountBox.EditValue = "0"
        Me.AmountBox.EnterMoveNextControl = True
        Me.AmountBox.Location = New System.Drawing.Point(768, 55)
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
        Me.AmountBox.Size = New System.Drawing.Size(292, 22)
        Me.AmountBox.StyleController = Me.MainLayout
        Me.AmountBox.TabIndex = 3
        '
        'AccountsCMB
        '
        Me.AccountsCMB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AccountsCMB.EnterMoveNextControl = True
        Me.AccountsCMB.Location = New System.Drawing.Point(738, 29)
        Me.AccountsCMB.Name = "AccountsCMB"
        Me.AccountsCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.AccountsCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.AccountsCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.AccountsCMB.Properties.NullText = "نام حساب مورد نظر"
        Me.AccountsCMB.Properties.PopupView = Me.GridLookUpEdit1View
        Me.AccountsCMB.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AccountsCMB.Size = New System.Drawing.Size(322, 22)
        Me.AccountsCMB.StyleController = Me.MainLayout
        Me.AccountsCMB.TabIndex = 0
        Me.AccountsCMB.ToolTipTitle = "مانده حساب"
        '
        'GridLookUpEdit1View
        '
        Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
        Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'TotalBox
        '
        Me.TotalBox.EditValue = "0.00"
        Me.TotalBox.Location = New System.Drawing.Point(323, 55)
        Me.TotalBox.Name = "TotalBox"
        Me.TotalBox.Properties.AllowFocused = False
        Me.TotalBox.Properties.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.TotalBox.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.TotalBox.Properties.Appearance.Options.UseBackColor = True
        Me.TotalBox.Properties.Appearance.Options.UseForeColor = True
        Me.TotalBox.Properties.AppearanceReadOnly.Options.UseTextOptions = True
        Me.TotalBox.Properties.AppearanceReadOnly.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TotalBox.Properties.DisplayFormat.FormatString = "c"
        Me.TotalBox.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TotalBox.Properties.EditFormat.FormatString = "c"
        Me.TotalBox.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.TotalBox.Properties.Mask.EditMask = "c"
        Me.TotalBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.TotalBox.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.TotalBox.Properties.NullText = "0"
        Me.TotalBox.Properties.ReadOnly = True
        Me.TotalBox.Size = New System.Drawing.Size(346, 22)
        Me.TotalBox.StyleController = Me.MainLayout
        Me.TotalBox.TabIndex = 76
        Me.TotalBox.TabStop = False
        '
        'DocPanel
        '
        ButtonImageOptions1.Image = CType(resources.GetObject("ButtonImageOptions1.Image"), System.Drawing.Image)
        Me.DocPanel.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton("Close", False, ButtonImageOptions1, DevExpress.XtraBars.Docking2010.ButtonStyle.CheckButton, "", -1, True, Nothing, True, False, True, Nothing, -1)})
        Me.DocPanel.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[False]
        Me.DocPanel.ExpandButtonVisible = True
        Me.DocPanel.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.AfterText
        Me.DocPanel.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem9, Me.LayoutControlItem4})
        Me.DocPanel.Name = "DocPanel"
        Me.DocPanel.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.DocPanel.Size = New System.Drawing.Size(1130, 344)
        Me.DocPanel.Text = " "
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.AccountsCMB
        Me.LayoutControlItem1.Location = New System.Drawing.Point(733, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(391, 26)
        Me.LayoutControlItem1.Text = "حساب"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(62, 17)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.GridLayoutManagerCTRL1
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(1124, 41)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.Grid1
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 93)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(1124, 221)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.CommentBox
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(318, 26)
        Me.LayoutControlItem7.Text = "شرح ردیف"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(62, 17)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.StatCMB
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(318, 26)
        Me.LayoutControlItem8.Text = "تشخیص"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(62, 17)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.VisitorCMB
        Me.LayoutControlItem2.Location = New System.Drawing.Point(318, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(415, 26)
        Me.LayoutControlItem2.Text = "بازاریاب"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(62, 17)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.AmountBox
        Me.LayoutControlItem3.Location = New System.Drawing.Point(763, 26)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(361, 26)
        Me.LayoutControlItem3.Text = "مبلغ"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(62, 17)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.TotalBox
        Me.LayoutControlItem9.Location = New System.Drawing.Point(318, 26)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(415, 26)
        Me.LayoutControlItem9.Text = "باقیمانده"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(62, 17)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.CurrencyChangeBottonCtrl1
        Me.LayoutControlItem4.Location = New System.Drawing.Point(733, 26)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(30, 0)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(30, 24)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(30, 26)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'PersonVisitorDocRowCTRL
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.MainLayout)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "PersonVisitorDocRowCTRL"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Size = New System.Drawing.Size(1130, 344)
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OtherPriceTxtEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CostPercentEditor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountsCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StatCMB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents AmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents AccountsCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CurrencyChangeBottonCtrl1 As Belroro.net.CurrencyChangeBottonCtrl
    Friend WithEvents VisitorCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents GridLayoutManagerCTRL1 As Belroro.net.GridLayoutManagerCTRL
    Friend WithEvents Grid1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents OtherPriceTxtEditor As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents CostPercentEditor As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents DocPanel As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents TotalBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
End Class
