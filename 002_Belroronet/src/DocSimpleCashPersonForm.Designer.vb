<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocSimpleCashPersonForm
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocSimpleCashPersonForm))
		Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
		Me.MenuStrip1 = New CustomMenuStrip()
		Me.عملیاتToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.SelectPrintLayoutM = New System.Windows.Forms.ToolStripMenuItem()
		Me.PrintLayoutsManagerM = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.عملیاتToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ستفادهازسیستمسندپیشرفتهToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.SMSActivatedCHK = New System.Windows.Forms.CheckBox()
		Me.PrintActivateChk = New System.Windows.Forms.CheckBox()
		Me.DateBox = New PelvaVel.DateBoxPro()
		Me.CurrencyChangeBottonCtrl1 = New CurrencyChangeBottonCtrl()
		Me.AmountINBox = New DevExpress.XtraEditors.TextEdit()
		Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
		Me.StatusCMB = New DevExpress.XtraEditors.ComboBoxEdit()
		Me.StrCodeBox = New DevExpress.XtraEditors.TextEdit()
		Me.NumCodeBox = New DevExpress.XtraEditors.TextEdit()
		Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
		Me.AccountsCMB = New DevExpress.XtraEditors.GridLookUpEdit()
		Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
		Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
		Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
		Me.StatusCMBLay = New DevExpress.XtraLayout.LayoutControlItem()
		Me.MainGroupLayout = New DevExpress.XtraLayout.LayoutControlGroup()
		Me.SaveBTNLay = New DevExpress.XtraLayout.LayoutControlItem()
		Me.CancelBTNLay = New DevExpress.XtraLayout.LayoutControlItem()
		Me.PrintLay = New DevExpress.XtraLayout.LayoutControlItem()
		Me.SMSLay = New DevExpress.XtraLayout.LayoutControlItem()
		Me.AccountsLay = New DevExpress.XtraLayout.LayoutControlItem()
		Me.InformationLayout = New DevExpress.XtraLayout.LayoutControlGroup()
		Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
		Me.StrCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
		Me.DateLay = New DevExpress.XtraLayout.LayoutControlItem()
		Me.NumCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
		Me.AmountLay = New DevExpress.XtraLayout.LayoutControlItem()
		Me.CurBtnLay = New DevExpress.XtraLayout.LayoutControlItem()
		Me.CurrencyRateEditCtrl1 = New CurrencyRateEditCtrl()
		Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
		Me.ProjectCmb = New DevExpress.XtraEditors.LookUpEdit()
		Me.ProjectLay = New DevExpress.XtraLayout.LayoutControlItem()
		Me.Tempbtn = New DevExpress.XtraEditors.SimpleButton()
		Me.TempSaveLay = New DevExpress.XtraLayout.LayoutControlItem()
		Me.MenuStrip1.SuspendLayout()
		CType(Me.AmountINBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.MainLayout.SuspendLayout()
		CType(Me.StatusCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.AccountsCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StatusCMBLay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.MainGroupLayout, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SaveBTNLay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CancelBTNLay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PrintLay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SMSLay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.AccountsLay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.InformationLayout, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.DateLay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.AmountLay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CurBtnLay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TempSaveLay, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ToolTipController1
		'
		Me.ToolTipController1.AppearanceTitle.Options.UseTextOptions = True
		Me.ToolTipController1.AppearanceTitle.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.ToolTipController1.AutoPopDelay = 2000
		Me.ToolTipController1.InitialDelay = 100
		Me.ToolTipController1.RoundRadius = 15
		Me.ToolTipController1.ToolTipLocation = DevExpress.Utils.ToolTipLocation.BottomRight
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
		'DateBox
		'
		resources.ApplyResources(Me.DateBox, "DateBox")
		Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Both
		Me.DateBox.Editable = True
		Me.DateBox.EditValue = "1390/10/29"
		Me.DateBox.MiladiDate = New Date(2012, 1, 19, 0, 0, 0, 0)
		Me.DateBox.Name = "DateBox"
		Me.DateBox.ShamsiDate = "1390/10/29"
		'
		'CurrencyChangeBottonCtrl1
		'
		Me.CurrencyChangeBottonCtrl1.AmountBox = Me.AmountINBox
		Me.CurrencyChangeBottonCtrl1.BackColor = System.Drawing.Color.Transparent
		Me.CurrencyChangeBottonCtrl1.CurrencyRateControl = Nothing
		resources.ApplyResources(Me.CurrencyChangeBottonCtrl1, "CurrencyChangeBottonCtrl1")
		Me.CurrencyChangeBottonCtrl1.MainCurrencyAmount = New Decimal(New Integer() {0, 0, 0, 0})
		Me.CurrencyChangeBottonCtrl1.Name = "CurrencyChangeBottonCtrl1"
		'
		'AmountINBox
		'
		resources.ApplyResources(Me.AmountINBox, "AmountINBox")
		Me.AmountINBox.EnterMoveNextControl = True
		Me.AmountINBox.Name = "AmountINBox"
		Me.AmountINBox.Properties.Appearance.BackColor = CType(resources.GetObject("AmountINBox.Properties.Appearance.BackColor"), System.Drawing.Color)
		Me.AmountINBox.Properties.Appearance.ForeColor = CType(resources.GetObject("AmountINBox.Properties.Appearance.ForeColor"), System.Drawing.Color)
		Me.AmountINBox.Properties.Appearance.Options.UseBackColor = True
		Me.AmountINBox.Properties.Appearance.Options.UseForeColor = True
		Me.AmountINBox.Properties.AutoHeight = CType(resources.GetObject("AmountINBox.Properties.AutoHeight"), Boolean)
		Me.AmountINBox.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
		Me.AmountINBox.Properties.Mask.EditMask = resources.GetString("AmountINBox.Properties.Mask.EditMask")
		Me.AmountINBox.Properties.Mask.MaskType = CType(resources.GetObject("AmountINBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
		Me.AmountINBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("AmountINBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
		Me.AmountINBox.StyleController = Me.MainLayout
		'
		'MainLayout
		'
		Me.MainLayout.Controls.Add(Me.Tempbtn)
		Me.MainLayout.Controls.Add(Me.ProjectCmb)
		Me.MainLayout.Controls.Add(Me.StatusCMB)
		Me.MainLayout.Controls.Add(Me.CurrencyChangeBottonCtrl1)
		Me.MainLayout.Controls.Add(Me.AmountINBox)
		Me.MainLayout.Controls.Add(Me.StrCodeBox)
		Me.MainLayout.Controls.Add(Me.NumCodeBox)
		Me.MainLayout.Controls.Add(Me.DateBox)
		Me.MainLayout.Controls.Add(Me.CommentBox)
		Me.MainLayout.Controls.Add(Me.SMSActivatedCHK)
		Me.MainLayout.Controls.Add(Me.AccountsCMB)
		Me.MainLayout.Controls.Add(Me.PrintActivateChk)
		Me.MainLayout.Controls.Add(Me.CancelBtn)
		Me.MainLayout.Controls.Add(Me.SabtBtn)
		resources.ApplyResources(Me.MainLayout, "MainLayout")
		Me.MainLayout.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.StatusCMBLay})
		Me.MainLayout.Name = "MainLayout"
		Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(441, 70, 812, 500)
		Me.MainLayout.OptionsCustomizationForm.ShowPropertyGrid = True
		Me.MainLayout.OptionsFocus.EnableAutoTabOrder = False
		Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
		Me.MainLayout.Root = Me.MainGroupLayout
		'
		'StatusCMB
		'
		resources.ApplyResources(Me.StatusCMB, "StatusCMB")
		Me.StatusCMB.Name = "StatusCMB"
		Me.StatusCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("StatusCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
		Me.StatusCMB.Properties.Items.AddRange(New Object() {resources.GetString("StatusCMB.Properties.Items"), resources.GetString("StatusCMB.Properties.Items1")})
		Me.StatusCMB.StyleController = Me.MainLayout
		'
		'StrCodeBox
		'
		resources.ApplyResources(Me.StrCodeBox, "StrCodeBox")
		Me.StrCodeBox.EnterMoveNextControl = True
		Me.StrCodeBox.Name = "StrCodeBox"
		Me.StrCodeBox.Properties.MaxLength = 13
		Me.StrCodeBox.StyleController = Me.MainLayout
		'
		'NumCodeBox
		'
		resources.ApplyResources(Me.NumCodeBox, "NumCodeBox")
		Me.NumCodeBox.EnterMoveNextControl = True
		Me.NumCodeBox.Name = "NumCodeBox"
		Me.NumCodeBox.Properties.Mask.EditMask = resources.GetString("NumCodeBox.Properties.Mask.EditMask")
		Me.NumCodeBox.Properties.Mask.MaskType = CType(resources.GetObject("NumCodeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
		Me.NumCodeBox.StyleController = Me.MainLayout
		'
		'CommentBox
		'
		resources.ApplyResources(Me.CommentBox, "CommentBox")
		Me.CommentBox.EnterMoveNextControl = True
		Me.CommentBox.Name = "CommentBox"
		Me.CommentBox.Properties.AppearanceDisabled.Options.UseTextOptions = True
		Me.CommentBox.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
		Me.CommentBox.Properties.NullText = resources.GetString("CommentBox.Properties.NullText")
		Me.CommentBox.StyleController = Me.MainLayout
		'
		'AccountsCMB
		'
		resources.ApplyResources(Me.AccountsCMB, "AccountsCMB")
		Me.AccountsCMB.EnterMoveNextControl = True
		Me.AccountsCMB.Name = "AccountsCMB"
		Me.AccountsCMB.Properties.Appearance.Options.UseTextOptions = True
		Me.AccountsCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
		Me.AccountsCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("AccountsCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
		Me.AccountsCMB.Properties.NullText = resources.GetString("AccountsCMB.Properties.NullText")
		Me.AccountsCMB.Properties.PopupView = Me.GridLookUpEdit1View
		Me.AccountsCMB.StyleController = Me.MainLayout
		'
		'GridLookUpEdit1View
		'
		Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
		Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
		Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
		Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
		'
		'CancelBtn
		'
		resources.ApplyResources(Me.CancelBtn, "CancelBtn")
		Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.CancelBtn.ImageOptions.Image = My.Resources.Resources._exit
		Me.CancelBtn.Name = "CancelBtn"
		Me.CancelBtn.StyleController = Me.MainLayout
		'
		'SabtBtn
		'
		resources.ApplyResources(Me.SabtBtn, "SabtBtn")
		Me.SabtBtn.ImageOptions.Image = My.Resources.Resources.save_share
		Me.SabtBtn.Name = "SabtBtn"
		Me.SabtBtn.StyleController = Me.MainLayout
		'
		'StatusCMBLay
		'
		Me.StatusCMBLay.Control = Me.StatusCMB
		Me.StatusCMBLay.Location = New System.Drawing.Point(0, 173)
		Me.StatusCMBLay.Name = "StatusCMBLay"
		Me.StatusCMBLay.Size = New System.Drawing.Size(612, 26)
		resources.ApplyResources(Me.StatusCMBLay, "StatusCMBLay")
		Me.StatusCMBLay.TextSize = New System.Drawing.Size(0, 0)
		Me.StatusCMBLay.TextVisible = False
		'
		'MainGroupLayout
		'
		Me.MainGroupLayout.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
		Me.MainGroupLayout.GroupBordersVisible = False
		Me.MainGroupLayout.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.SaveBTNLay, Me.CancelBTNLay, Me.PrintLay, Me.SMSLay, Me.AccountsLay, Me.InformationLayout, Me.AmountLay, Me.CurBtnLay, Me.TempSaveLay})
		Me.MainGroupLayout.Name = "Root"
		Me.MainGroupLayout.Size = New System.Drawing.Size(632, 245)
		Me.MainGroupLayout.TextVisible = False
		'
		'SaveBTNLay
		'
		Me.SaveBTNLay.Control = Me.SabtBtn
		Me.SaveBTNLay.Location = New System.Drawing.Point(491, 185)
		Me.SaveBTNLay.Name = "SaveBTNLay"
		Me.SaveBTNLay.Size = New System.Drawing.Size(121, 40)
		resources.ApplyResources(Me.SaveBTNLay, "SaveBTNLay")
		Me.SaveBTNLay.TextSize = New System.Drawing.Size(0, 0)
		Me.SaveBTNLay.TextVisible = False
		'
		'CancelBTNLay
		'
		Me.CancelBTNLay.Control = Me.CancelBtn
		Me.CancelBTNLay.Location = New System.Drawing.Point(0, 185)
		Me.CancelBTNLay.Name = "CancelBTNLay"
		Me.CancelBTNLay.Size = New System.Drawing.Size(118, 40)
		resources.ApplyResources(Me.CancelBTNLay, "CancelBTNLay")
		Me.CancelBTNLay.TextSize = New System.Drawing.Size(0, 0)
		Me.CancelBTNLay.TextVisible = False
		'
		'PrintLay
		'
		Me.PrintLay.Control = Me.PrintActivateChk
		Me.PrintLay.Location = New System.Drawing.Point(293, 185)
		Me.PrintLay.Name = "PrintLay"
		Me.PrintLay.Size = New System.Drawing.Size(90, 40)
		resources.ApplyResources(Me.PrintLay, "PrintLay")
		Me.PrintLay.TextSize = New System.Drawing.Size(0, 0)
		Me.PrintLay.TextVisible = False
		'
		'SMSLay
		'
		Me.SMSLay.Control = Me.SMSActivatedCHK
		Me.SMSLay.Location = New System.Drawing.Point(118, 185)
		Me.SMSLay.Name = "SMSLay"
		Me.SMSLay.Size = New System.Drawing.Size(175, 40)
		resources.ApplyResources(Me.SMSLay, "SMSLay")
		Me.SMSLay.TextSize = New System.Drawing.Size(0, 0)
		Me.SMSLay.TextVisible = False
		'
		'AccountsLay
		'
		Me.AccountsLay.Control = Me.AccountsCMB
		Me.AccountsLay.Location = New System.Drawing.Point(0, 126)
		Me.AccountsLay.Name = "AccountsLay"
		Me.AccountsLay.Size = New System.Drawing.Size(612, 26)
		resources.ApplyResources(Me.AccountsLay, "AccountsLay")
		Me.AccountsLay.TextSize = New System.Drawing.Size(70, 17)
		'
		'InformationLayout
		'
		Me.InformationLayout.ExpandButtonVisible = True
		Me.InformationLayout.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.CommentLay, Me.StrCodeLay, Me.DateLay, Me.NumCodeLay, Me.ProjectLay})
		Me.InformationLayout.Location = New System.Drawing.Point(0, 0)
		Me.InformationLayout.Name = "InformationLayout"
		Me.InformationLayout.Size = New System.Drawing.Size(612, 126)
		resources.ApplyResources(Me.InformationLayout, "InformationLayout")
		'
		'CommentLay
		'
		Me.CommentLay.Control = Me.CommentBox
		Me.CommentLay.Location = New System.Drawing.Point(0, 0)
		Me.CommentLay.Name = "CommentLay"
		Me.CommentLay.Size = New System.Drawing.Size(419, 26)
		resources.ApplyResources(Me.CommentLay, "CommentLay")
		Me.CommentLay.TextSize = New System.Drawing.Size(70, 17)
		'
		'StrCodeLay
		'
		Me.StrCodeLay.Control = Me.StrCodeBox
		Me.StrCodeLay.Location = New System.Drawing.Point(0, 26)
		Me.StrCodeLay.Name = "StrCodeLay"
		Me.StrCodeLay.Size = New System.Drawing.Size(419, 26)
		resources.ApplyResources(Me.StrCodeLay, "StrCodeLay")
		Me.StrCodeLay.TextSize = New System.Drawing.Size(70, 17)
		'
		'DateLay
		'
		Me.DateLay.Control = Me.DateBox
		Me.DateLay.Location = New System.Drawing.Point(419, 0)
		Me.DateLay.MaxSize = New System.Drawing.Size(169, 0)
		Me.DateLay.MinSize = New System.Drawing.Size(169, 21)
		Me.DateLay.Name = "DateLay"
		Me.DateLay.Size = New System.Drawing.Size(169, 26)
		Me.DateLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
		resources.ApplyResources(Me.DateLay, "DateLay")
		Me.DateLay.TextSize = New System.Drawing.Size(70, 17)
		'
		'NumCodeLay
		'
		Me.NumCodeLay.Control = Me.NumCodeBox
		Me.NumCodeLay.Location = New System.Drawing.Point(419, 26)
		Me.NumCodeLay.MaxSize = New System.Drawing.Size(169, 26)
		Me.NumCodeLay.MinSize = New System.Drawing.Size(169, 26)
		Me.NumCodeLay.Name = "NumCodeLay"
		Me.NumCodeLay.Size = New System.Drawing.Size(169, 26)
		Me.NumCodeLay.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
		resources.ApplyResources(Me.NumCodeLay, "NumCodeLay")
		Me.NumCodeLay.TextSize = New System.Drawing.Size(70, 17)
		'
		'AmountLay
		'
		Me.AmountLay.Control = Me.AmountINBox
		Me.AmountLay.Location = New System.Drawing.Point(26, 152)
		Me.AmountLay.Name = "AmountLay"
		Me.AmountLay.Size = New System.Drawing.Size(586, 33)
		resources.ApplyResources(Me.AmountLay, "AmountLay")
		Me.AmountLay.TextSize = New System.Drawing.Size(70, 17)
		'
		'CurBtnLay
		'
		Me.CurBtnLay.Control = Me.CurrencyChangeBottonCtrl1
		Me.CurBtnLay.Location = New System.Drawing.Point(0, 152)
		Me.CurBtnLay.Name = "CurBtnLay"
		Me.CurBtnLay.Size = New System.Drawing.Size(26, 33)
		resources.ApplyResources(Me.CurBtnLay, "CurBtnLay")
		Me.CurBtnLay.TextSize = New System.Drawing.Size(0, 0)
		Me.CurBtnLay.TextVisible = False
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
		'FormCustomiser1
		'
		Me.FormCustomiser1.MainForm = Me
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
		Me.ProjectCmb.StyleController = Me.MainLayout
		'
		'ProjectLay
		'
		Me.ProjectLay.Control = Me.ProjectCmb
		Me.ProjectLay.Location = New System.Drawing.Point(0, 52)
		Me.ProjectLay.Name = "ProjectLay"
		Me.ProjectLay.Size = New System.Drawing.Size(588, 26)
		resources.ApplyResources(Me.ProjectLay, "ProjectLay")
		Me.ProjectLay.TextSize = New System.Drawing.Size(70, 17)
		'
		'Tempbtn
		'
		Me.Tempbtn.ImageOptions.Image = CType(resources.GetObject("Tempbtn.ImageOptions.Image"), System.Drawing.Image)
		resources.ApplyResources(Me.Tempbtn, "Tempbtn")
		Me.Tempbtn.Name = "Tempbtn"
		Me.Tempbtn.StyleController = Me.MainLayout
		'
		'TempSaveLay
		'
		Me.TempSaveLay.Control = Me.Tempbtn
		Me.TempSaveLay.Location = New System.Drawing.Point(383, 185)
		Me.TempSaveLay.Name = "TempSaveLay"
		Me.TempSaveLay.Size = New System.Drawing.Size(108, 40)
		resources.ApplyResources(Me.TempSaveLay, "TempSaveLay")
		Me.TempSaveLay.TextSize = New System.Drawing.Size(0, 0)
		Me.TempSaveLay.TextVisible = False
		'
		'DocSimpleCashPersonForm
		'
		Me.Appearance.Options.UseFont = True
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.CancelBtn
		Me.Controls.Add(Me.CurrencyRateEditCtrl1)
		Me.Controls.Add(Me.MainLayout)
		Me.Controls.Add(Me.MenuStrip1)
		Me.KeyPreview = True
		Me.MainMenuStrip = Me.MenuStrip1
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "DocSimpleCashPersonForm"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.MenuStrip1.ResumeLayout(False)
		Me.MenuStrip1.PerformLayout()
		CType(Me.AmountINBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
		Me.MainLayout.ResumeLayout(False)
		CType(Me.StatusCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StrCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NumCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.AccountsCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StatusCMBLay, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.MainGroupLayout, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SaveBTNLay, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CancelBTNLay, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PrintLay, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SMSLay, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.AccountsLay, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.InformationLayout, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.StrCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.DateLay, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.NumCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.AmountLay, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CurBtnLay, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ProjectCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ProjectLay, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TempSaveLay, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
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
    Friend WithEvents ستفادهازسیستمسندپیشرفتهToolStripMenuItem As ToolStripMenuItem
	Friend WithEvents AmountINBox As DevExpress.XtraEditors.TextEdit
	Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
	Friend WithEvents NumCodeBox As DevExpress.XtraEditors.TextEdit
	Friend WithEvents StrCodeBox As DevExpress.XtraEditors.TextEdit
	Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
	Friend WithEvents AccountsCMB As DevExpress.XtraEditors.GridLookUpEdit
	Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
	Friend WithEvents CurrencyChangeBottonCtrl1 As CurrencyChangeBottonCtrl
	Friend WithEvents SMSActivatedCHK As CheckBox
	Public WithEvents DateBox As PelvaVel.DateBoxPro
	Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
	Friend WithEvents MainGroupLayout As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents SaveBTNLay As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents CancelBTNLay As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents PrintLay As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents SMSLay As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents AccountsLay As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents InformationLayout As DevExpress.XtraLayout.LayoutControlGroup
	Friend WithEvents DateLay As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents StrCodeLay As DevExpress.XtraLayout.LayoutControlItem
	Friend WithEvents NumCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CurrencyRateEditCtrl1 As CurrencyRateEditCtrl
    Friend WithEvents AmountLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CurBtnLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents StatusCMB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents StatusCMBLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ProjectCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents ProjectLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Tempbtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TempSaveLay As DevExpress.XtraLayout.LayoutControlItem
End Class
