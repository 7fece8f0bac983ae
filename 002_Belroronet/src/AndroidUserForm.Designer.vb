<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AndroidUserForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AndroidUserForm))
        Me.DisableChk = New System.Windows.Forms.CheckBox()
        Me.RegisterBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.StartWorkingTimeBox = New DevExpress.XtraEditors.TextEdit()
        Me.UserNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.GroupsCMB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.VisitorCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.MobileNoBox = New DevExpress.XtraEditors.TextEdit()
        Me.SecureLevelBox = New Belroro.net.SecureLevelComboBox()
        Me.NewPassWordBox = New DevExpress.XtraEditors.TextEdit()
        Me.ConfirmPassWordBox = New DevExpress.XtraEditors.TextEdit()
        Me.EndWorkingTimeBox = New DevExpress.XtraEditors.TextEdit()
        Me.GPSTrackingMetersBox = New DevExpress.XtraEditors.TextEdit()
        Me.GPSTrackingMinutesBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem1 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.SimpleLabelItem2 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.StartWorkingTimeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupsCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.VisitorCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MobileNoBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecureLevelBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewPassWordBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConfirmPassWordBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndWorkingTimeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GPSTrackingMetersBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GPSTrackingMinutesBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DisableChk
        '
        resources.ApplyResources(Me.DisableChk, "DisableChk")
        Me.DisableChk.Name = "DisableChk"
        Me.DisableChk.UseVisualStyleBackColor = True
        '
        'RegisterBTN
        '
        resources.ApplyResources(Me.RegisterBTN, "RegisterBTN")
        Me.RegisterBTN.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.RegisterBTN.ImageOptions.Image = My.Resources.Resources.save_share
        Me.RegisterBTN.ImageOptions.ImageIndex = CType(resources.GetObject("RegisterBTN.ImageOptions.ImageIndex"), Integer)
        Me.RegisterBTN.ImageOptions.SvgImage = CType(resources.GetObject("RegisterBTN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.RegisterBTN.Name = "RegisterBTN"
        Me.RegisterBTN.StyleController = Me.LayoutControl1
        '
        'LayoutControl1
        '
        resources.ApplyResources(Me.LayoutControl1, "LayoutControl1")
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontSizeDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontSizeDelta"), Integer)
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontStyleDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.GradientMode = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.Appearance.DisabledLayoutGroupCaption.Image = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutGroupCaption.Image"), System.Drawing.Image)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.FontSizeDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.FontSizeDelta"), Integer)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.FontStyleDelta = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.GradientMode = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.Appearance.DisabledLayoutItem.Image = CType(resources.GetObject("LayoutControl1.Appearance.DisabledLayoutItem.Image"), System.Drawing.Image)
        Me.LayoutControl1.Controls.Add(Me.CancelBtn)
        Me.LayoutControl1.Controls.Add(Me.StartWorkingTimeBox)
        Me.LayoutControl1.Controls.Add(Me.RegisterBTN)
        Me.LayoutControl1.Controls.Add(Me.DisableChk)
        Me.LayoutControl1.Controls.Add(Me.UserNameBox)
        Me.LayoutControl1.Controls.Add(Me.GroupsCMB)
        Me.LayoutControl1.Controls.Add(Me.VisitorCMB)
        Me.LayoutControl1.Controls.Add(Me.MobileNoBox)
        Me.LayoutControl1.Controls.Add(Me.SecureLevelBox)
        Me.LayoutControl1.Controls.Add(Me.NewPassWordBox)
        Me.LayoutControl1.Controls.Add(Me.ConfirmPassWordBox)
        Me.LayoutControl1.Controls.Add(Me.EndWorkingTimeBox)
        Me.LayoutControl1.Controls.Add(Me.GPSTrackingMetersBox)
        Me.LayoutControl1.Controls.Add(Me.GPSTrackingMinutesBox)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(895, 88, 812, 500))
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontSizeDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontSizeDelta"), Integer)
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontStyleDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.GradientMode = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.OptionsPrint.AppearanceGroupCaption.Image = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceGroupCaption.Image"), System.Drawing.Image)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.FontSizeDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.FontSizeDelta"), Integer)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.FontStyleDelta = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.FontStyleDelta"), System.Drawing.FontStyle)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.GradientMode = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.LayoutControl1.OptionsPrint.AppearanceItemCaption.Image = CType(resources.GetObject("LayoutControl1.OptionsPrint.AppearanceItemCaption.Image"), System.Drawing.Image)
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = My.Resources.Resources._exit
        Me.CancelBtn.ImageOptions.ImageIndex = CType(resources.GetObject("CancelBtn.ImageOptions.ImageIndex"), Integer)
        Me.CancelBtn.ImageOptions.SvgImage = CType(resources.GetObject("CancelBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.StyleController = Me.LayoutControl1
        '
        'StartWorkingTimeBox
        '
        resources.ApplyResources(Me.StartWorkingTimeBox, "StartWorkingTimeBox")
        Me.StartWorkingTimeBox.EnterMoveNextControl = True
        Me.StartWorkingTimeBox.Name = "StartWorkingTimeBox"
        Me.StartWorkingTimeBox.Properties.AccessibleDescription = CType(resources.GetObject("StartWorkingTimeBox.Properties.AccessibleDescription"), String)
        Me.StartWorkingTimeBox.Properties.AccessibleName = CType(resources.GetObject("StartWorkingTimeBox.Properties.AccessibleName"), String)
        Me.StartWorkingTimeBox.Properties.AutoHeight = CType(resources.GetObject("StartWorkingTimeBox.Properties.AutoHeight"), Boolean)
        Me.StartWorkingTimeBox.Properties.Mask.AutoComplete = CType(resources.GetObject("StartWorkingTimeBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.StartWorkingTimeBox.Properties.Mask.BeepOnError = CType(resources.GetObject("StartWorkingTimeBox.Properties.Mask.BeepOnError"), Boolean)
        Me.StartWorkingTimeBox.Properties.Mask.EditMask = CType(resources.GetObject("StartWorkingTimeBox.Properties.Mask.EditMask"), String)
        Me.StartWorkingTimeBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("StartWorkingTimeBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.StartWorkingTimeBox.Properties.Mask.MaskType = CType(resources.GetObject("StartWorkingTimeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.StartWorkingTimeBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("StartWorkingTimeBox.Properties.Mask.PlaceHolder"), Char)
        Me.StartWorkingTimeBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("StartWorkingTimeBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.StartWorkingTimeBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("StartWorkingTimeBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.StartWorkingTimeBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("StartWorkingTimeBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.StartWorkingTimeBox.Properties.NullValuePrompt = CType(resources.GetObject("StartWorkingTimeBox.Properties.NullValuePrompt"), String)
        Me.StartWorkingTimeBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("StartWorkingTimeBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.StartWorkingTimeBox.StyleController = Me.LayoutControl1
        '
        'UserNameBox
        '
        resources.ApplyResources(Me.UserNameBox, "UserNameBox")
        Me.UserNameBox.EnterMoveNextControl = True
        Me.UserNameBox.Name = "UserNameBox"
        Me.UserNameBox.Properties.AccessibleDescription = CType(resources.GetObject("UserNameBox.Properties.AccessibleDescription"), String)
        Me.UserNameBox.Properties.AccessibleName = CType(resources.GetObject("UserNameBox.Properties.AccessibleName"), String)
        Me.UserNameBox.Properties.AutoHeight = CType(resources.GetObject("UserNameBox.Properties.AutoHeight"), Boolean)
        Me.UserNameBox.Properties.Mask.AutoComplete = CType(resources.GetObject("UserNameBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.UserNameBox.Properties.Mask.BeepOnError = CType(resources.GetObject("UserNameBox.Properties.Mask.BeepOnError"), Boolean)
        Me.UserNameBox.Properties.Mask.EditMask = CType(resources.GetObject("UserNameBox.Properties.Mask.EditMask"), String)
        Me.UserNameBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("UserNameBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.UserNameBox.Properties.Mask.MaskType = CType(resources.GetObject("UserNameBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.UserNameBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("UserNameBox.Properties.Mask.PlaceHolder"), Char)
        Me.UserNameBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("UserNameBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.UserNameBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("UserNameBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.UserNameBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("UserNameBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.UserNameBox.Properties.NullValuePrompt = CType(resources.GetObject("UserNameBox.Properties.NullValuePrompt"), String)
        Me.UserNameBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("UserNameBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.UserNameBox.StyleController = Me.LayoutControl1
        '
        'GroupsCMB
        '
        resources.ApplyResources(Me.GroupsCMB, "GroupsCMB")
        Me.GroupsCMB.EnterMoveNextControl = True
        Me.GroupsCMB.Name = "GroupsCMB"
        Me.GroupsCMB.Properties.AccessibleDescription = CType(resources.GetObject("GroupsCMB.Properties.AccessibleDescription"), String)
        Me.GroupsCMB.Properties.AccessibleName = CType(resources.GetObject("GroupsCMB.Properties.AccessibleName"), String)
        Me.GroupsCMB.Properties.AutoHeight = CType(resources.GetObject("GroupsCMB.Properties.AutoHeight"), Boolean)
        Me.GroupsCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GroupsCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GroupsCMB.Properties.NullValuePrompt = CType(resources.GetObject("GroupsCMB.Properties.NullValuePrompt"), String)
        Me.GroupsCMB.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("GroupsCMB.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.GroupsCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.GroupsCMB.StyleController = Me.LayoutControl1
        '
        'VisitorCMB
        '
        resources.ApplyResources(Me.VisitorCMB, "VisitorCMB")
        Me.VisitorCMB.EnterMoveNextControl = True
        Me.VisitorCMB.Name = "VisitorCMB"
        Me.VisitorCMB.Properties.AccessibleDescription = CType(resources.GetObject("VisitorCMB.Properties.AccessibleDescription"), String)
        Me.VisitorCMB.Properties.AccessibleName = CType(resources.GetObject("VisitorCMB.Properties.AccessibleName"), String)
        Me.VisitorCMB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.VisitorCMB.Properties.AutoHeight = CType(resources.GetObject("VisitorCMB.Properties.AutoHeight"), Boolean)
        Me.VisitorCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("VisitorCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.VisitorCMB.Properties.DisplayMember = "Title"
        Me.VisitorCMB.Properties.NullText = CType(resources.GetObject("VisitorCMB.Properties.NullText"), String)
        Me.VisitorCMB.Properties.NullValuePrompt = CType(resources.GetObject("VisitorCMB.Properties.NullValuePrompt"), String)
        Me.VisitorCMB.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("VisitorCMB.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.VisitorCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.VisitorCMB.Properties.UseCtrlScroll = True
        Me.VisitorCMB.Properties.ValueMember = "AccountSysCode"
        Me.VisitorCMB.StyleController = Me.LayoutControl1
        '
        'MobileNoBox
        '
        resources.ApplyResources(Me.MobileNoBox, "MobileNoBox")
        Me.MobileNoBox.EnterMoveNextControl = True
        Me.MobileNoBox.Name = "MobileNoBox"
        Me.MobileNoBox.Properties.AccessibleDescription = CType(resources.GetObject("MobileNoBox.Properties.AccessibleDescription"), String)
        Me.MobileNoBox.Properties.AccessibleName = CType(resources.GetObject("MobileNoBox.Properties.AccessibleName"), String)
        Me.MobileNoBox.Properties.AutoHeight = CType(resources.GetObject("MobileNoBox.Properties.AutoHeight"), Boolean)
        Me.MobileNoBox.Properties.Mask.AutoComplete = CType(resources.GetObject("MobileNoBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.MobileNoBox.Properties.Mask.BeepOnError = CType(resources.GetObject("MobileNoBox.Properties.Mask.BeepOnError"), Boolean)
        Me.MobileNoBox.Properties.Mask.EditMask = CType(resources.GetObject("MobileNoBox.Properties.Mask.EditMask"), String)
        Me.MobileNoBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("MobileNoBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.MobileNoBox.Properties.Mask.MaskType = CType(resources.GetObject("MobileNoBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.MobileNoBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("MobileNoBox.Properties.Mask.PlaceHolder"), Char)
        Me.MobileNoBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("MobileNoBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.MobileNoBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("MobileNoBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.MobileNoBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("MobileNoBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.MobileNoBox.Properties.NullValuePrompt = CType(resources.GetObject("MobileNoBox.Properties.NullValuePrompt"), String)
        Me.MobileNoBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("MobileNoBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.MobileNoBox.StyleController = Me.LayoutControl1
        '
        'SecureLevelBox
        '
        resources.ApplyResources(Me.SecureLevelBox, "SecureLevelBox")
        Me.SecureLevelBox.EnterMoveNextControl = True
        Me.SecureLevelBox.Name = "SecureLevelBox"
        Me.SecureLevelBox.Properties.AccessibleDescription = CType(resources.GetObject("SecureLevelBox.Properties.AccessibleDescription"), String)
        Me.SecureLevelBox.Properties.AccessibleName = CType(resources.GetObject("SecureLevelBox.Properties.AccessibleName"), String)
        Me.SecureLevelBox.Properties.Appearance.FontSizeDelta = CType(resources.GetObject("SecureLevelBox.Properties.Appearance.FontSizeDelta"), Integer)
        Me.SecureLevelBox.Properties.Appearance.FontStyleDelta = CType(resources.GetObject("SecureLevelBox.Properties.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.SecureLevelBox.Properties.Appearance.GradientMode = CType(resources.GetObject("SecureLevelBox.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.SecureLevelBox.Properties.Appearance.Image = CType(resources.GetObject("SecureLevelBox.Properties.Appearance.Image"), System.Drawing.Image)
        Me.SecureLevelBox.Properties.Appearance.Options.UseTextOptions = True
        Me.SecureLevelBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SecureLevelBox.Properties.AppearanceDisabled.FontSizeDelta = CType(resources.GetObject("SecureLevelBox.Properties.AppearanceDisabled.FontSizeDelta"), Integer)
        Me.SecureLevelBox.Properties.AppearanceDisabled.FontStyleDelta = CType(resources.GetObject("SecureLevelBox.Properties.AppearanceDisabled.FontStyleDelta"), System.Drawing.FontStyle)
        Me.SecureLevelBox.Properties.AppearanceDisabled.GradientMode = CType(resources.GetObject("SecureLevelBox.Properties.AppearanceDisabled.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.SecureLevelBox.Properties.AppearanceDisabled.Image = CType(resources.GetObject("SecureLevelBox.Properties.AppearanceDisabled.Image"), System.Drawing.Image)
        Me.SecureLevelBox.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.SecureLevelBox.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SecureLevelBox.Properties.AppearanceDropDown.FontSizeDelta = CType(resources.GetObject("SecureLevelBox.Properties.AppearanceDropDown.FontSizeDelta"), Integer)
        Me.SecureLevelBox.Properties.AppearanceDropDown.FontStyleDelta = CType(resources.GetObject("SecureLevelBox.Properties.AppearanceDropDown.FontStyleDelta"), System.Drawing.FontStyle)
        Me.SecureLevelBox.Properties.AppearanceDropDown.GradientMode = CType(resources.GetObject("SecureLevelBox.Properties.AppearanceDropDown.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.SecureLevelBox.Properties.AppearanceDropDown.Image = CType(resources.GetObject("SecureLevelBox.Properties.AppearanceDropDown.Image"), System.Drawing.Image)
        Me.SecureLevelBox.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.SecureLevelBox.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SecureLevelBox.Properties.AppearanceFocused.FontSizeDelta = CType(resources.GetObject("SecureLevelBox.Properties.AppearanceFocused.FontSizeDelta"), Integer)
        Me.SecureLevelBox.Properties.AppearanceFocused.FontStyleDelta = CType(resources.GetObject("SecureLevelBox.Properties.AppearanceFocused.FontStyleDelta"), System.Drawing.FontStyle)
        Me.SecureLevelBox.Properties.AppearanceFocused.GradientMode = CType(resources.GetObject("SecureLevelBox.Properties.AppearanceFocused.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.SecureLevelBox.Properties.AppearanceFocused.Image = CType(resources.GetObject("SecureLevelBox.Properties.AppearanceFocused.Image"), System.Drawing.Image)
        Me.SecureLevelBox.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.SecureLevelBox.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.SecureLevelBox.Properties.AutoHeight = CType(resources.GetObject("SecureLevelBox.Properties.AutoHeight"), Boolean)
        Me.SecureLevelBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SecureLevelBox.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SecureLevelBox.Properties.NullValuePrompt = CType(resources.GetObject("SecureLevelBox.Properties.NullValuePrompt"), String)
        Me.SecureLevelBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("SecureLevelBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.SecureLevelBox.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.SecureLevelBox.StyleController = Me.LayoutControl1
        Me.SecureLevelBox.Value = CType(0, Byte)
        '
        'NewPassWordBox
        '
        resources.ApplyResources(Me.NewPassWordBox, "NewPassWordBox")
        Me.NewPassWordBox.EnterMoveNextControl = True
        Me.NewPassWordBox.Name = "NewPassWordBox"
        Me.NewPassWordBox.Properties.AccessibleDescription = CType(resources.GetObject("NewPassWordBox.Properties.AccessibleDescription"), String)
        Me.NewPassWordBox.Properties.AccessibleName = CType(resources.GetObject("NewPassWordBox.Properties.AccessibleName"), String)
        Me.NewPassWordBox.Properties.AutoHeight = CType(resources.GetObject("NewPassWordBox.Properties.AutoHeight"), Boolean)
        Me.NewPassWordBox.Properties.Mask.AutoComplete = CType(resources.GetObject("NewPassWordBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.NewPassWordBox.Properties.Mask.BeepOnError = CType(resources.GetObject("NewPassWordBox.Properties.Mask.BeepOnError"), Boolean)
        Me.NewPassWordBox.Properties.Mask.EditMask = CType(resources.GetObject("NewPassWordBox.Properties.Mask.EditMask"), String)
        Me.NewPassWordBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("NewPassWordBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.NewPassWordBox.Properties.Mask.MaskType = CType(resources.GetObject("NewPassWordBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NewPassWordBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("NewPassWordBox.Properties.Mask.PlaceHolder"), Char)
        Me.NewPassWordBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("NewPassWordBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.NewPassWordBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("NewPassWordBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.NewPassWordBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("NewPassWordBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.NewPassWordBox.Properties.NullValuePrompt = CType(resources.GetObject("NewPassWordBox.Properties.NullValuePrompt"), String)
        Me.NewPassWordBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("NewPassWordBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.NewPassWordBox.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.NewPassWordBox.StyleController = Me.LayoutControl1
        '
        'ConfirmPassWordBox
        '
        resources.ApplyResources(Me.ConfirmPassWordBox, "ConfirmPassWordBox")
        Me.ConfirmPassWordBox.EnterMoveNextControl = True
        Me.ConfirmPassWordBox.Name = "ConfirmPassWordBox"
        Me.ConfirmPassWordBox.Properties.AccessibleDescription = CType(resources.GetObject("ConfirmPassWordBox.Properties.AccessibleDescription"), String)
        Me.ConfirmPassWordBox.Properties.AccessibleName = CType(resources.GetObject("ConfirmPassWordBox.Properties.AccessibleName"), String)
        Me.ConfirmPassWordBox.Properties.AutoHeight = CType(resources.GetObject("ConfirmPassWordBox.Properties.AutoHeight"), Boolean)
        Me.ConfirmPassWordBox.Properties.Mask.AutoComplete = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.ConfirmPassWordBox.Properties.Mask.BeepOnError = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.BeepOnError"), Boolean)
        Me.ConfirmPassWordBox.Properties.Mask.EditMask = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.EditMask"), String)
        Me.ConfirmPassWordBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.ConfirmPassWordBox.Properties.Mask.MaskType = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.ConfirmPassWordBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.PlaceHolder"), Char)
        Me.ConfirmPassWordBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.ConfirmPassWordBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.ConfirmPassWordBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.ConfirmPassWordBox.Properties.NullValuePrompt = CType(resources.GetObject("ConfirmPassWordBox.Properties.NullValuePrompt"), String)
        Me.ConfirmPassWordBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("ConfirmPassWordBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.ConfirmPassWordBox.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.ConfirmPassWordBox.StyleController = Me.LayoutControl1
        '
        'EndWorkingTimeBox
        '
        resources.ApplyResources(Me.EndWorkingTimeBox, "EndWorkingTimeBox")
        Me.EndWorkingTimeBox.Name = "EndWorkingTimeBox"
        Me.EndWorkingTimeBox.Properties.AccessibleDescription = CType(resources.GetObject("EndWorkingTimeBox.Properties.AccessibleDescription"), String)
        Me.EndWorkingTimeBox.Properties.AccessibleName = CType(resources.GetObject("EndWorkingTimeBox.Properties.AccessibleName"), String)
        Me.EndWorkingTimeBox.Properties.AutoHeight = CType(resources.GetObject("EndWorkingTimeBox.Properties.AutoHeight"), Boolean)
        Me.EndWorkingTimeBox.Properties.Mask.AutoComplete = CType(resources.GetObject("EndWorkingTimeBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.EndWorkingTimeBox.Properties.Mask.BeepOnError = CType(resources.GetObject("EndWorkingTimeBox.Properties.Mask.BeepOnError"), Boolean)
        Me.EndWorkingTimeBox.Properties.Mask.EditMask = CType(resources.GetObject("EndWorkingTimeBox.Properties.Mask.EditMask"), String)
        Me.EndWorkingTimeBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("EndWorkingTimeBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.EndWorkingTimeBox.Properties.Mask.MaskType = CType(resources.GetObject("EndWorkingTimeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.EndWorkingTimeBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("EndWorkingTimeBox.Properties.Mask.PlaceHolder"), Char)
        Me.EndWorkingTimeBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("EndWorkingTimeBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.EndWorkingTimeBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("EndWorkingTimeBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.EndWorkingTimeBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("EndWorkingTimeBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.EndWorkingTimeBox.Properties.NullValuePrompt = CType(resources.GetObject("EndWorkingTimeBox.Properties.NullValuePrompt"), String)
        Me.EndWorkingTimeBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("EndWorkingTimeBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.EndWorkingTimeBox.StyleController = Me.LayoutControl1
        '
        'GPSTrackingMetersBox
        '
        resources.ApplyResources(Me.GPSTrackingMetersBox, "GPSTrackingMetersBox")
        Me.GPSTrackingMetersBox.Name = "GPSTrackingMetersBox"
        Me.GPSTrackingMetersBox.Properties.AccessibleDescription = CType(resources.GetObject("GPSTrackingMetersBox.Properties.AccessibleDescription"), String)
        Me.GPSTrackingMetersBox.Properties.AccessibleName = CType(resources.GetObject("GPSTrackingMetersBox.Properties.AccessibleName"), String)
        Me.GPSTrackingMetersBox.Properties.AutoHeight = CType(resources.GetObject("GPSTrackingMetersBox.Properties.AutoHeight"), Boolean)
        Me.GPSTrackingMetersBox.Properties.Mask.AutoComplete = CType(resources.GetObject("GPSTrackingMetersBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.GPSTrackingMetersBox.Properties.Mask.BeepOnError = CType(resources.GetObject("GPSTrackingMetersBox.Properties.Mask.BeepOnError"), Boolean)
        Me.GPSTrackingMetersBox.Properties.Mask.EditMask = CType(resources.GetObject("GPSTrackingMetersBox.Properties.Mask.EditMask"), String)
        Me.GPSTrackingMetersBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("GPSTrackingMetersBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.GPSTrackingMetersBox.Properties.Mask.MaskType = CType(resources.GetObject("GPSTrackingMetersBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GPSTrackingMetersBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("GPSTrackingMetersBox.Properties.Mask.PlaceHolder"), Char)
        Me.GPSTrackingMetersBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("GPSTrackingMetersBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.GPSTrackingMetersBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("GPSTrackingMetersBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.GPSTrackingMetersBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("GPSTrackingMetersBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.GPSTrackingMetersBox.Properties.NullValuePrompt = CType(resources.GetObject("GPSTrackingMetersBox.Properties.NullValuePrompt"), String)
        Me.GPSTrackingMetersBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("GPSTrackingMetersBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.GPSTrackingMetersBox.StyleController = Me.LayoutControl1
        '
        'GPSTrackingMinutesBox
        '
        resources.ApplyResources(Me.GPSTrackingMinutesBox, "GPSTrackingMinutesBox")
        Me.GPSTrackingMinutesBox.Name = "GPSTrackingMinutesBox"
        Me.GPSTrackingMinutesBox.Properties.AccessibleDescription = CType(resources.GetObject("GPSTrackingMinutesBox.Properties.AccessibleDescription"), String)
        Me.GPSTrackingMinutesBox.Properties.AccessibleName = CType(resources.GetObject("GPSTrackingMinutesBox.Properties.AccessibleName"), String)
        Me.GPSTrackingMinutesBox.Properties.AutoHeight = CType(resources.GetObject("GPSTrackingMinutesBox.Properties.AutoHeight"), Boolean)
        Me.GPSTrackingMinutesBox.Properties.Mask.AutoComplete = CType(resources.GetObject("GPSTrackingMinutesBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.GPSTrackingMinutesBox.Properties.Mask.BeepOnError = CType(resources.GetObject("GPSTrackingMinutesBox.Properties.Mask.BeepOnError"), Boolean)
        Me.GPSTrackingMinutesBox.Properties.Mask.EditMask = CType(resources.GetObject("GPSTrackingMinutesBox.Properties.Mask.EditMask"), String)
        Me.GPSTrackingMinutesBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("GPSTrackingMinutesBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.GPSTrackingMinutesBox.Properties.Mask.MaskType = CType(resources.GetObject("GPSTrackingMinutesBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GPSTrackingMinutesBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("GPSTrackingMinutesBox.Properties.Mask.PlaceHolder"), Char)
        Me.GPSTrackingMinutesBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("GPSTrackingMinutesBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.GPSTrackingMinutesBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("GPSTrackingMinutesBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.GPSTrackingMinutesBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("GPSTrackingMinutesBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.GPSTrackingMinutesBox.Properties.NullValuePrompt = CType(resources.GetObject("GPSTrackingMinutesBox.Properties.NullValuePrompt"), String)
        Me.GPSTrackingMinutesBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("GPSTrackingMinutesBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.GPSTrackingMinutesBox.StyleController = Me.LayoutControl1
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.BackgroundImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.BackgroundImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.BackgroundImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.BackgroundImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.CaptionImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.CaptionImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.CaptionImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.ContentImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup1.ContentImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup1.ContentImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup1.ContentImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlGroup2, Me.LayoutControlItem11, Me.EmptySpaceItem1})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(663, 398)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.Control = Me.UserNameBox
        Me.LayoutControlItem1.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem1.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem1.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(643, 26)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(104, 16)
        '
        'LayoutControlItem2
        '
        resources.ApplyResources(Me.LayoutControlItem2, "LayoutControlItem2")
        Me.LayoutControlItem2.Control = Me.GroupsCMB
        Me.LayoutControlItem2.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem2.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem2.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(643, 26)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(104, 16)
        '
        'LayoutControlItem3
        '
        resources.ApplyResources(Me.LayoutControlItem3, "LayoutControlItem3")
        Me.LayoutControlItem3.Control = Me.VisitorCMB
        Me.LayoutControlItem3.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem3.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem3.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem3.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(643, 39)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(104, 16)
        '
        'LayoutControlItem4
        '
        resources.ApplyResources(Me.LayoutControlItem4, "LayoutControlItem4")
        Me.LayoutControlItem4.Control = Me.MobileNoBox
        Me.LayoutControlItem4.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem4.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem4.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem4.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 91)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(643, 26)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(104, 16)
        '
        'LayoutControlItem5
        '
        resources.ApplyResources(Me.LayoutControlItem5, "LayoutControlItem5")
        Me.LayoutControlItem5.Control = Me.SecureLevelBox
        Me.LayoutControlItem5.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem5.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem5.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem5.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem5.Location = New System.Drawing.Point(169, 117)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(474, 29)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(104, 16)
        '
        'LayoutControlItem6
        '
        resources.ApplyResources(Me.LayoutControlItem6, "LayoutControlItem6")
        Me.LayoutControlItem6.Control = Me.NewPassWordBox
        Me.LayoutControlItem6.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem6.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem6.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem6.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 146)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(643, 26)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(104, 16)
        '
        'LayoutControlItem7
        '
        resources.ApplyResources(Me.LayoutControlItem7, "LayoutControlItem7")
        Me.LayoutControlItem7.Control = Me.ConfirmPassWordBox
        Me.LayoutControlItem7.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem7.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem7.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem7.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 172)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(643, 26)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(104, 16)
        '
        'LayoutControlItem8
        '
        resources.ApplyResources(Me.LayoutControlItem8, "LayoutControlItem8")
        Me.LayoutControlItem8.Control = Me.DisableChk
        Me.LayoutControlItem8.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem8.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem8.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem8.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 117)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(169, 29)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        resources.ApplyResources(Me.LayoutControlItem9, "LayoutControlItem9")
        Me.LayoutControlItem9.Control = Me.RegisterBTN
        Me.LayoutControlItem9.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem9.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem9.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem9.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem9.Location = New System.Drawing.Point(193, 338)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(217, 40)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.BackgroundImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup2.BackgroundImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup2.BackgroundImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup2.BackgroundImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup2.CaptionImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup2.CaptionImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup2.CaptionImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup2.CaptionImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup2.ContentImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlGroup2.ContentImageOptions.ImageIndex"), Integer)
        Me.LayoutControlGroup2.ContentImageOptions.SvgImage = CType(resources.GetObject("LayoutControlGroup2.ContentImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem12, Me.LayoutControlItem13, Me.LayoutControlItem14, Me.SimpleLabelItem1, Me.SimpleLabelItem2, Me.LayoutControlItem10})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 198)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(643, 140)
        resources.ApplyResources(Me.LayoutControlGroup2, "LayoutControlGroup2")
        '
        'LayoutControlItem10
        '
        resources.ApplyResources(Me.LayoutControlItem10, "LayoutControlItem10")
        Me.LayoutControlItem10.Control = Me.StartWorkingTimeBox
        Me.LayoutControlItem10.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem10.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem10.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem10.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 20)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(309, 26)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(104, 16)
        '
        'LayoutControlItem12
        '
        resources.ApplyResources(Me.LayoutControlItem12, "LayoutControlItem12")
        Me.LayoutControlItem12.Control = Me.EndWorkingTimeBox
        Me.LayoutControlItem12.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem12.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem12.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem12.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem12.Location = New System.Drawing.Point(309, 20)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(310, 26)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(104, 16)
        '
        'LayoutControlItem13
        '
        resources.ApplyResources(Me.LayoutControlItem13, "LayoutControlItem13")
        Me.LayoutControlItem13.Control = Me.GPSTrackingMetersBox
        Me.LayoutControlItem13.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem13.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem13.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem13.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem13.Location = New System.Drawing.Point(309, 66)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(310, 26)
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(104, 16)
        '
        'LayoutControlItem14
        '
        resources.ApplyResources(Me.LayoutControlItem14, "LayoutControlItem14")
        Me.LayoutControlItem14.Control = Me.GPSTrackingMinutesBox
        Me.LayoutControlItem14.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem14.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem14.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem14.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 66)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(309, 26)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(104, 16)
        '
        'SimpleLabelItem1
        '
        Me.SimpleLabelItem1.AllowHotTrack = False
        Me.SimpleLabelItem1.ImageOptions.ImageIndex = CType(resources.GetObject("SimpleLabelItem1.ImageOptions.ImageIndex"), Integer)
        Me.SimpleLabelItem1.ImageOptions.SvgImage = CType(resources.GetObject("SimpleLabelItem1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SimpleLabelItem1.Location = New System.Drawing.Point(0, 46)
        Me.SimpleLabelItem1.Name = "SimpleLabelItem1"
        Me.SimpleLabelItem1.Size = New System.Drawing.Size(619, 20)
        resources.ApplyResources(Me.SimpleLabelItem1, "SimpleLabelItem1")
        Me.SimpleLabelItem1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.SimpleLabelItem1.TextSize = New System.Drawing.Size(396, 16)
        '
        'SimpleLabelItem2
        '
        Me.SimpleLabelItem2.AllowHotTrack = False
        Me.SimpleLabelItem2.ImageOptions.ImageIndex = CType(resources.GetObject("SimpleLabelItem2.ImageOptions.ImageIndex"), Integer)
        Me.SimpleLabelItem2.ImageOptions.SvgImage = CType(resources.GetObject("SimpleLabelItem2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SimpleLabelItem2.Location = New System.Drawing.Point(0, 0)
        Me.SimpleLabelItem2.Name = "SimpleLabelItem2"
        Me.SimpleLabelItem2.Size = New System.Drawing.Size(619, 20)
        resources.ApplyResources(Me.SimpleLabelItem2, "SimpleLabelItem2")
        Me.SimpleLabelItem2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.SimpleLabelItem2.TextSize = New System.Drawing.Size(596, 16)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 338)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(193, 40)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem11
        '
        resources.ApplyResources(Me.LayoutControlItem11, "LayoutControlItem11")
        Me.LayoutControlItem11.Control = Me.CancelBtn
        Me.LayoutControlItem11.ImageOptions.ImageIndex = CType(resources.GetObject("LayoutControlItem11.ImageOptions.ImageIndex"), Integer)
        Me.LayoutControlItem11.ImageOptions.SvgImage = CType(resources.GetObject("LayoutControlItem11.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.LayoutControlItem11.Location = New System.Drawing.Point(410, 338)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(233, 40)
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'AndroidUserForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "AndroidUserForm"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.StartWorkingTimeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupsCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VisitorCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MobileNoBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecureLevelBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewPassWordBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConfirmPassWordBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EndWorkingTimeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GPSTrackingMetersBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GPSTrackingMinutesBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DisableChk As CheckBox
    Friend WithEvents RegisterBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MobileNoBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents UserNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupsCMB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents SecureLevelBox As SecureLevelComboBox
    Friend WithEvents ConfirmPassWordBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NewPassWordBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents VisitorCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents StartWorkingTimeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents EndWorkingTimeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GPSTrackingMetersBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GPSTrackingMinutesBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem1 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents SimpleLabelItem2 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
End Class
