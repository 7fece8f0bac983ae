<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BankDocRowCTRL
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Component overrides dispose to clean up the component list.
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BankDocRowCTRL))
        Dim ButtonImageOptions1 As DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions = New DevExpress.XtraEditors.ButtonsPanelControl.ButtonImageOptions()
        Me.StatCMB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.CurrencyChangeBottonCtrl1 = New Belroro.net.CurrencyChangeBottonCtrl()
        Me.AmountBox = New DevExpress.XtraEditors.TextEdit()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.NumberBox = New DevExpress.XtraEditors.TextEdit()
        Me.BanksNameCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.DocPanel = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.BanksNameLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.StatLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.NumberLay = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksNameCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BanksNameLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatCMB
        '
        resources.ApplyResources(Me.StatCMB, "StatCMB")
        Me.StatCMB.EnterMoveNextControl = True
        Me.StatCMB.Name = "StatCMB"
        Me.StatCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.StatCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.StatCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.StatCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.StatCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.StatCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.StatCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.StatCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.StatCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("StatCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.StatCMB.Properties.Items.AddRange(New Object() {resources.GetString("StatCMB.Properties.Items"), resources.GetString("StatCMB.Properties.Items1")})
        Me.StatCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.StatCMB.StyleController = Me.MainLayout
        '
        'MainLayout
        '
        resources.ApplyResources(Me.MainLayout, "MainLayout")
        Me.MainLayout.Controls.Add(Me.CurrencyChangeBottonCtrl1)
        Me.MainLayout.Controls.Add(Me.AmountBox)
        Me.MainLayout.Controls.Add(Me.CommentBox)
        Me.MainLayout.Controls.Add(Me.NumberBox)
        Me.MainLayout.Controls.Add(Me.BanksNameCMB)
        Me.MainLayout.Controls.Add(Me.StatCMB)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.MainLayout.OptionsFocus.EnableAutoTabOrder = False
        Me.MainLayout.OptionsView.FitControlsToDisplayAreaHeight = False
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.DocPanel
        '
        'CurrencyChangeBottonCtrl1
        '
        Me.CurrencyChangeBottonCtrl1.AmountBox = Me.AmountBox
        Me.CurrencyChangeBottonCtrl1.BackColor = System.Drawing.Color.Transparent
        Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = Nothing
        resources.ApplyResources(Me.CurrencyChangeBottonCtrl1, "CurrencyChangeBottonCtrl1")
        Me.CurrencyChangeBottonCtrl1.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
        Me.CurrencyChangeBottonCtrl1.Name = "CurrencyChangeBottonCtrl1"
        Me.CurrencyChangeBottonCtrl1.TabStop = False
        '
        'AmountBox
        '
        resources.ApplyResources(Me.AmountBox, "AmountBox")
        Me.AmountBox.EnterMoveNextControl = True
        Me.AmountBox.Name = "AmountBox"
        Me.AmountBox.Properties.Appearance.BackColor = CType(resources.GetObject("AmountBox.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.AmountBox.Properties.Appearance.ForeColor = CType(resources.GetObject("AmountBox.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.AmountBox.Properties.Appearance.Options.UseBackColor = True
        Me.AmountBox.Properties.Appearance.Options.UseForeColor = True
        Me.AmountBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.AmountBox.Properties.Mask.EditMask = resources.GetString("AmountBox.Properties.Mask.EditMask")
        Me.AmountBox.Properties.Mask.MaskType = CType(resources.GetObject("AmountBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.AmountBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("AmountBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.AmountBox.StyleController = Me.MainLayout
        '
        'CommentBox
        '
        Me.CommentBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Properties.NullText = resources.GetString("CommentBox.Properties.NullText")
        Me.CommentBox.StyleController = Me.MainLayout
        '
        'NumberBox
        '
        resources.ApplyResources(Me.NumberBox, "NumberBox")
        Me.NumberBox.EnterMoveNextControl = True
        Me.NumberBox.Name = "NumberBox"
        Me.NumberBox.Properties.AutoHeight = CType(resources.GetObject("NumberBox.Properties.AutoHeight"), Boolean)
        Me.NumberBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("NumberBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.NumberBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("NumberBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.NumberBox.StyleController = Me.MainLayout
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
        Me.BanksNameCMB.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.BanksNameCMB.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("BanksNameCMB.Properties.Columns"), resources.GetString("BanksNameCMB.Properties.Columns1"), CType(resources.GetObject("BanksNameCMB.Properties.Columns2"), Integer), CType(resources.GetObject("BanksNameCMB.Properties.Columns3"), DevExpress.Utils.FormatType), resources.GetString("BanksNameCMB.Properties.Columns4"), CType(resources.GetObject("BanksNameCMB.Properties.Columns5"), Boolean), CType(resources.GetObject("BanksNameCMB.Properties.Columns6"), DevExpress.Utils.HorzAlignment), CType(resources.GetObject("BanksNameCMB.Properties.Columns7"), DevExpress.Data.ColumnSortOrder), CType(resources.GetObject("BanksNameCMB.Properties.Columns8"), DevExpress.Utils.DefaultBoolean)), New DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("BanksNameCMB.Properties.Columns9"), resources.GetString("BanksNameCMB.Properties.Columns10"), CType(resources.GetObject("BanksNameCMB.Properties.Columns11"), Integer), CType(resources.GetObject("BanksNameCMB.Properties.Columns12"), DevExpress.Utils.FormatType), resources.GetString("BanksNameCMB.Properties.Columns13"), CType(resources.GetObject("BanksNameCMB.Properties.Columns14"), Boolean), CType(resources.GetObject("BanksNameCMB.Properties.Columns15"), DevExpress.Utils.HorzAlignment), CType(resources.GetObject("BanksNameCMB.Properties.Columns16"), DevExpress.Data.ColumnSortOrder), CType(resources.GetObject("BanksNameCMB.Properties.Columns17"), DevExpress.Utils.DefaultBoolean)), New DevExpress.XtraEditors.Controls.LookUpColumnInfo(resources.GetString("BanksNameCMB.Properties.Columns18"), resources.GetString("BanksNameCMB.Properties.Columns19"), CType(resources.GetObject("BanksNameCMB.Properties.Columns20"), Integer), CType(resources.GetObject("BanksNameCMB.Properties.Columns21"), DevExpress.Utils.FormatType), resources.GetString("BanksNameCMB.Properties.Columns22"), CType(resources.GetObject("BanksNameCMB.Properties.Columns23"), Boolean), CType(resources.GetObject("BanksNameCMB.Properties.Columns24"), DevExpress.Utils.HorzAlignment), CType(resources.GetObject("BanksNameCMB.Properties.Columns25"), DevExpress.Data.ColumnSortOrder), CType(resources.GetObject("BanksNameCMB.Properties.Columns26"), DevExpress.Utils.DefaultBoolean))})
        Me.BanksNameCMB.Properties.DisplayMember = "Title"
        Me.BanksNameCMB.Properties.HeaderClickMode = DevExpress.XtraEditors.Controls.HeaderClickMode.AutoSearch
        Me.BanksNameCMB.Properties.NullText = resources.GetString("BanksNameCMB.Properties.NullText")
        Me.BanksNameCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.BanksNameCMB.Properties.ValueMember = "AccountSysCode"
        Me.BanksNameCMB.StyleController = Me.MainLayout
        Me.BanksNameCMB.ToolTipController = Me.ToolTipController1
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AppearanceTitle.Options.UseTextOptions = True
        Me.ToolTipController1.AppearanceTitle.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ToolTipController1.AutoPopDelay = 2000
        Me.ToolTipController1.InitialDelay = 100
        Me.ToolTipController1.RoundRadius = 15
        Me.ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.BottomRight
        '
        'DocPanel
        '
        resources.ApplyResources(ButtonImageOptions1, "ButtonImageOptions1")
        Me.DocPanel.CustomHeaderButtons.AddRange(New DevExpress.XtraEditors.ButtonPanel.IBaseButton() {New DevExpress.XtraEditors.ButtonsPanelControl.GroupBoxButton(resources.GetString("DocPanel.CustomHeaderButtons"), CType(resources.GetObject("DocPanel.CustomHeaderButtons1"), Boolean), ButtonImageOptions1, CType(resources.GetObject("DocPanel.CustomHeaderButtons2"), DevExpress.XtraBars.Docking2010.ButtonStyle), resources.GetString("DocPanel.CustomHeaderButtons3"), CType(resources.GetObject("DocPanel.CustomHeaderButtons4"), Integer), CType(resources.GetObject("DocPanel.CustomHeaderButtons5"), Boolean), CType(resources.GetObject("DocPanel.CustomHeaderButtons6"), DevExpress.Utils.SuperToolTip), CType(resources.GetObject("DocPanel.CustomHeaderButtons7"), Boolean), CType(resources.GetObject("DocPanel.CustomHeaderButtons8"), Boolean), CType(resources.GetObject("DocPanel.CustomHeaderButtons9"), Boolean), resources.GetObject("DocPanel.CustomHeaderButtons10"), CType(resources.GetObject("DocPanel.CustomHeaderButtons11"), Integer))})
        Me.DocPanel.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.DocPanel.ExpandButtonVisible = True
        Me.DocPanel.HeaderButtonsLocation = DevExpress.Utils.GroupElementLocation.BeforeText
        Me.DocPanel.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.BanksNameLay, Me.LayoutControlItem1, Me.CommentLay, Me.StatLay, Me.LayoutControlItem2, Me.NumberLay})
        Me.DocPanel.Name = "DocPanel"
        Me.DocPanel.Padding = New DevExpress.XtraLayout.Utils.Padding(2, 2, 2, 2)
        Me.DocPanel.Size = New System.Drawing.Size(1142, 56)
        resources.ApplyResources(Me.DocPanel, "DocPanel")
        '
        'BanksNameLay
        '
        Me.BanksNameLay.Control = Me.BanksNameCMB
        Me.BanksNameLay.Location = New System.Drawing.Point(786, 0)
        Me.BanksNameLay.MaxSize = New System.Drawing.Size(500, 26)
        Me.BanksNameLay.MinSize = New System.Drawing.Size(300, 26)
        Me.BanksNameLay.Name = "BanksNameLay"
        Me.BanksNameLay.Size = New System.Drawing.Size(350, 26)
        Me.BanksNameLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.BanksNameLay, "BanksNameLay")
        Me.BanksNameLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.BanksNameLay.TextSize = New System.Drawing.Size(26, 17)
        Me.BanksNameLay.TextToControlDistance = 5
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.AmountBox
        Me.LayoutControlItem1.Location = New System.Drawing.Point(586, 0)
        Me.LayoutControlItem1.MaxSize = New System.Drawing.Size(300, 26)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(200, 26)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(25, 17)
        Me.LayoutControlItem1.TextToControlDistance = 5
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(174, 0)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(133, 26)
        resources.ApplyResources(Me.CommentLay, "CommentLay")
        Me.CommentLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.CommentLay.TextSize = New System.Drawing.Size(62, 17)
        Me.CommentLay.TextToControlDistance = 5
        '
        'StatLay
        '
        Me.StatLay.Control = Me.StatCMB
        Me.StatLay.Location = New System.Drawing.Point(0, 0)
        Me.StatLay.MaxSize = New System.Drawing.Size(200, 50)
        Me.StatLay.MinSize = New System.Drawing.Size(170, 1)
        Me.StatLay.Name = "StatLay"
        Me.StatLay.Size = New System.Drawing.Size(174, 26)
        Me.StatLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.StatLay, "StatLay")
        Me.StatLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.StatLay.TextSize = New System.Drawing.Size(50, 17)
        Me.StatLay.TextToControlDistance = 5
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.CurrencyChangeBottonCtrl1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(557, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(29, 26)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'NumberLay
        '
        Me.NumberLay.Control = Me.NumberBox
        Me.NumberLay.Location = New System.Drawing.Point(307, 0)
        Me.NumberLay.MaxSize = New System.Drawing.Size(350, 0)
        Me.NumberLay.MinSize = New System.Drawing.Size(250, 26)
        Me.NumberLay.Name = "NumberLay"
        Me.NumberLay.Size = New System.Drawing.Size(250, 26)
        Me.NumberLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        resources.ApplyResources(Me.NumberLay, "NumberLay")
        Me.NumberLay.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.NumberLay.TextSize = New System.Drawing.Size(82, 17)
        Me.NumberLay.TextToControlDistance = 5
        '
        'BankDocRowCTRL
        '
        Me.Appearance.Font = CType(resources.GetObject("BankDocRowCTRL.Appearance.Font"), System.Drawing.Font)
        Me.Appearance.Options.UseFont = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "BankDocRowCTRL"
        CType(Me.StatCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.AmountBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksNameCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BanksNameLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumberLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StatCMB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents AmountBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NumberBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BanksNameCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents CurrencyChangeBottonCtrl1 As CurrencyChangeBottonCtrl
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents DocPanel As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents BanksNameLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StatLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents NumberLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
End Class
