<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddCustomerForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddCustomerForm))
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.SendWelComMsgCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.InsertToCustomerClubCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.MoarefBox = New DevExpress.XtraEditors.TextEdit()
        Me.CreditBOX = New DevExpress.XtraEditors.TextEdit()
        Me.CommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.BirthDayTXT = New DevExpress.XtraEditors.TextEdit()
        Me.CodeHesabBox = New DevExpress.XtraEditors.TextEdit()
        Me.SecureLevelCMB = New Belroro.net.SecureLevelComboBox()
        Me.GheimatCMB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.PersonKindCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.Group2CMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.Group1CMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.SaghfBox = New DevExpress.XtraEditors.TextEdit()
        Me.NameBox = New DevExpress.XtraEditors.TextEdit()
        Me.ZipCodeTXT = New DevExpress.XtraEditors.TextEdit()
        Me.MeliCodeTXT = New DevExpress.XtraEditors.TextEdit()
        Me.Tel2TXT = New DevExpress.XtraEditors.TextEdit()
        Me.Tel1TXT = New DevExpress.XtraEditors.TextEdit()
        Me.AddressTXT = New DevExpress.XtraEditors.TextEdit()
        Me.Mobile2TXT = New DevExpress.XtraEditors.TextEdit()
        Me.Mobile1TXT = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.NaneLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.SaghfLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Group1Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Group2Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.PersonKindLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GheimatLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SecureLevelLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CodeHesabLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.BirthDayLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CommentLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Mobile1Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Mobile2Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.AddressLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Tel1Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Tel2Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MeliCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.ZipCodeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CreditLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MoarefLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FirstNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.FirstNameBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LastNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.LastNameBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FatherNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.FatherNameBoxLay = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.SendWelComMsgCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InsertToCustomerClubCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoarefBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CreditBOX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BirthDayTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodeHesabBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecureLevelCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GheimatCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PersonKindCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group2CMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group1CMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaghfBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZipCodeTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MeliCodeTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tel2TXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tel1TXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddressTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mobile2TXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mobile1TXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NaneLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaghfLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group1Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Group2Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PersonKindLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GheimatLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SecureLevelLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CodeHesabLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BirthDayLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mobile1Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mobile2Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddressLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tel1Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tel2Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MeliCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ZipCodeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CreditLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoarefLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstNameBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LastNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LastNameBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FatherNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FatherNameBoxLay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.FatherNameBox)
        Me.MainLayout.Controls.Add(Me.LastNameBox)
        Me.MainLayout.Controls.Add(Me.FirstNameBox)
        Me.MainLayout.Controls.Add(Me.SendWelComMsgCHK)
        Me.MainLayout.Controls.Add(Me.InsertToCustomerClubCHK)
        Me.MainLayout.Controls.Add(Me.MoarefBox)
        Me.MainLayout.Controls.Add(Me.CreditBOX)
        Me.MainLayout.Controls.Add(Me.CommentBox)
        Me.MainLayout.Controls.Add(Me.CancelBtn)
        Me.MainLayout.Controls.Add(Me.SabtBtn)
        Me.MainLayout.Controls.Add(Me.BirthDayTXT)
        Me.MainLayout.Controls.Add(Me.CodeHesabBox)
        Me.MainLayout.Controls.Add(Me.SecureLevelCMB)
        Me.MainLayout.Controls.Add(Me.GheimatCMB)
        Me.MainLayout.Controls.Add(Me.PersonKindCMB)
        Me.MainLayout.Controls.Add(Me.Group2CMB)
        Me.MainLayout.Controls.Add(Me.Group1CMB)
        Me.MainLayout.Controls.Add(Me.SaghfBox)
        Me.MainLayout.Controls.Add(Me.NameBox)
        Me.MainLayout.Controls.Add(Me.ZipCodeTXT)
        Me.MainLayout.Controls.Add(Me.MeliCodeTXT)
        Me.MainLayout.Controls.Add(Me.Tel2TXT)
        Me.MainLayout.Controls.Add(Me.Tel1TXT)
        Me.MainLayout.Controls.Add(Me.AddressTXT)
        Me.MainLayout.Controls.Add(Me.Mobile2TXT)
        Me.MainLayout.Controls.Add(Me.Mobile1TXT)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(701, 113, 650, 469)
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(514, 513)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'SendWelComMsgCHK
        '
        Me.SendWelComMsgCHK.Location = New System.Drawing.Point(106, 478)
        Me.SendWelComMsgCHK.Name = "SendWelComMsgCHK"
        Me.SendWelComMsgCHK.Properties.Caption = "ارسال پیام خوشامد گویی"
        Me.SendWelComMsgCHK.Size = New System.Drawing.Size(274, 21)
        Me.SendWelComMsgCHK.StyleController = Me.MainLayout
        Me.SendWelComMsgCHK.TabIndex = 35
        '
        'InsertToCustomerClubCHK
        '
        Me.InsertToCustomerClubCHK.Location = New System.Drawing.Point(106, 453)
        Me.InsertToCustomerClubCHK.Name = "InsertToCustomerClubCHK"
        Me.InsertToCustomerClubCHK.Properties.Caption = "عضویت در باشگاه مشتریان پنل پیام کوتاه"
        Me.InsertToCustomerClubCHK.Size = New System.Drawing.Size(274, 21)
        Me.InsertToCustomerClubCHK.StyleController = Me.MainLayout
        Me.InsertToCustomerClubCHK.TabIndex = 34
        '
        'MoarefBox
        '
        Me.MoarefBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MoarefBox.EnterMoveNextControl = True
        Me.MoarefBox.Location = New System.Drawing.Point(12, 220)
        Me.MoarefBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MoarefBox.Name = "MoarefBox"
        Me.MoarefBox.Size = New System.Drawing.Size(389, 22)
        Me.MoarefBox.StyleController = Me.MainLayout
        Me.MoarefBox.TabIndex = 33
        '
        'CreditBOX
        '
        Me.CreditBOX.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CreditBOX.EditValue = "0"
        Me.CreditBOX.EnterMoveNextControl = True
        Me.CreditBOX.Location = New System.Drawing.Point(12, 90)
        Me.CreditBOX.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CreditBOX.Name = "CreditBOX"
        Me.CreditBOX.Properties.Mask.BeepOnError = True
        Me.CreditBOX.Properties.Mask.EditMask = "c"
        Me.CreditBOX.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.CreditBOX.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.CreditBOX.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CreditBOX.Size = New System.Drawing.Size(389, 22)
        Me.CreditBOX.StyleController = Me.MainLayout
        Me.CreditBOX.TabIndex = 32
        '
        'CommentBox
        '
        Me.CommentBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CommentBox.EnterMoveNextControl = True
        Me.CommentBox.Location = New System.Drawing.Point(12, 246)
        Me.CommentBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CommentBox.Name = "CommentBox"
        Me.CommentBox.Size = New System.Drawing.Size(389, 22)
        Me.CommentBox.StyleController = Me.MainLayout
        Me.CommentBox.TabIndex = 23
        '
        'CancelBtn
        '
        Me.CancelBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = CType(resources.GetObject("CancelBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.CancelBtn.Location = New System.Drawing.Point(12, 453)
        Me.CancelBtn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(90, 48)
        Me.CancelBtn.StyleController = Me.MainLayout
        Me.CancelBtn.TabIndex = 22
        Me.CancelBtn.Text = "انصراف"
        '
        'SabtBtn
        '
        Me.SabtBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SabtBtn.ImageOptions.Image = CType(resources.GetObject("SabtBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.SabtBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SabtBtn.Location = New System.Drawing.Point(384, 453)
        Me.SabtBtn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SabtBtn.Name = "SabtBtn"
        Me.SabtBtn.Size = New System.Drawing.Size(118, 48)
        Me.SabtBtn.StyleController = Me.MainLayout
        Me.SabtBtn.TabIndex = 21
        Me.SabtBtn.Text = "ثبت اطلاعات"
        '
        'BirthDayTXT
        '
        Me.BirthDayTXT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BirthDayTXT.EnterMoveNextControl = True
        Me.BirthDayTXT.Location = New System.Drawing.Point(12, 194)
        Me.BirthDayTXT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.BirthDayTXT.Name = "BirthDayTXT"
        Me.BirthDayTXT.Properties.Mask.EditMask = "([12][0-9][0-9][0-9])/(0[1-9]|1[012])/(0[1-9]|[12][0-9]|[3][01])"
        Me.BirthDayTXT.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.BirthDayTXT.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.BirthDayTXT.Size = New System.Drawing.Size(142, 22)
        Me.BirthDayTXT.StyleController = Me.MainLayout
        Me.BirthDayTXT.TabIndex = 20
        '
        'CodeHesabBox
        '
        Me.CodeHesabBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CodeHesabBox.EnterMoveNextControl = True
        Me.CodeHesabBox.Location = New System.Drawing.Point(259, 194)
        Me.CodeHesabBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CodeHesabBox.Name = "CodeHesabBox"
        Me.CodeHesabBox.Properties.Mask.EditMask = "f0"
        Me.CodeHesabBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.CodeHesabBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.CodeHesabBox.Size = New System.Drawing.Size(142, 22)
        Me.CodeHesabBox.StyleController = Me.MainLayout
        Me.CodeHesabBox.TabIndex = 13
        '
        'SecureLevelCMB
        '
        Me.SecureLevelCMB.EnterMoveNextControl = True
        Me.SecureLevelCMB.Location = New System.Drawing.Point(12, 168)
        Me.SecureLevelCMB.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SecureLevelCMB.Name = "SecureLevelCMB"
        Me.SecureLevelCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.SecureLevelCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SecureLevelCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.SecureLevelCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SecureLevelCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.SecureLevelCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SecureLevelCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.SecureLevelCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SecureLevelCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SecureLevelCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.SecureLevelCMB.Size = New System.Drawing.Size(142, 22)
        Me.SecureLevelCMB.StyleController = Me.MainLayout
        Me.SecureLevelCMB.TabIndex = 12
        Me.SecureLevelCMB.Value = 0
        '
        'GheimatCMB
        '
        Me.GheimatCMB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GheimatCMB.EditValue = "قیمت اول"
        Me.GheimatCMB.EnterMoveNextControl = True
        Me.GheimatCMB.Location = New System.Drawing.Point(259, 168)
        Me.GheimatCMB.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GheimatCMB.Name = "GheimatCMB"
        Me.GheimatCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.GheimatCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GheimatCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.GheimatCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GheimatCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.GheimatCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GheimatCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.GheimatCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GheimatCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.GheimatCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.GheimatCMB.Size = New System.Drawing.Size(142, 22)
        Me.GheimatCMB.StyleController = Me.MainLayout
        Me.GheimatCMB.TabIndex = 10
        '
        'PersonKindCMB
        '
        Me.PersonKindCMB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PersonKindCMB.EnterMoveNextControl = True
        Me.PersonKindCMB.Location = New System.Drawing.Point(12, 38)
        Me.PersonKindCMB.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PersonKindCMB.Name = "PersonKindCMB"
        Me.PersonKindCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.PersonKindCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.PersonKindCMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.PersonKindCMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.PersonKindCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.PersonKindCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.PersonKindCMB.Properties.AppearanceDropDownHeader.Options.UseTextOptions = True
        Me.PersonKindCMB.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.PersonKindCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.PersonKindCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.PersonKindCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.PersonKindCMB.Properties.DisplayMember = "Kind"
        Me.PersonKindCMB.Properties.NullText = "نوع شخص را انتخاب کنید"
        Me.PersonKindCMB.Properties.ShowFooter = False
        Me.PersonKindCMB.Properties.ShowHeader = False
        Me.PersonKindCMB.Properties.ValueMember = "ID"
        Me.PersonKindCMB.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.PersonKindCMB.Size = New System.Drawing.Size(389, 22)
        Me.PersonKindCMB.StyleController = Me.MainLayout
        Me.PersonKindCMB.TabIndex = 8
        '
        'Group2CMB
        '
        Me.Group2CMB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group2CMB.EnterMoveNextControl = True
        Me.Group2CMB.Location = New System.Drawing.Point(12, 142)
        Me.Group2CMB.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Group2CMB.Name = "Group2CMB"
        Me.Group2CMB.Properties.Appearance.Options.UseTextOptions = True
        Me.Group2CMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group2CMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Group2CMB.Properties.DisplayMember = "GroupName"
        Me.Group2CMB.Properties.NullText = "گروه شخص را انتخاب کنید"
        Me.Group2CMB.Properties.ShowFooter = False
        Me.Group2CMB.Properties.ShowHeader = False
        Me.Group2CMB.Properties.ValueMember = "GroupId"
        Me.Group2CMB.Size = New System.Drawing.Size(389, 22)
        Me.Group2CMB.StyleController = Me.MainLayout
        Me.Group2CMB.TabIndex = 7
        '
        'Group1CMB
        '
        Me.Group1CMB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Group1CMB.EnterMoveNextControl = True
        Me.Group1CMB.Location = New System.Drawing.Point(12, 116)
        Me.Group1CMB.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Group1CMB.Name = "Group1CMB"
        Me.Group1CMB.Properties.Appearance.Options.UseTextOptions = True
        Me.Group1CMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group1CMB.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.Group1CMB.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group1CMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.Group1CMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group1CMB.Properties.AppearanceDropDownHeader.Options.UseTextOptions = True
        Me.Group1CMB.Properties.AppearanceDropDownHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group1CMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.Group1CMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Group1CMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.Group1CMB.Properties.DisplayMember = "GroupName"
        Me.Group1CMB.Properties.NullText = "گروه شخص را انتخاب کنید"
        Me.Group1CMB.Properties.ShowFooter = False
        Me.Group1CMB.Properties.ShowHeader = False
        Me.Group1CMB.Properties.ValueMember = "GroupId"
        Me.Group1CMB.Size = New System.Drawing.Size(389, 22)
        Me.Group1CMB.StyleController = Me.MainLayout
        Me.Group1CMB.TabIndex = 6
        '
        'SaghfBox
        '
        Me.SaghfBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SaghfBox.EditValue = "0"
        Me.SaghfBox.EnterMoveNextControl = True
        Me.SaghfBox.Location = New System.Drawing.Point(12, 64)
        Me.SaghfBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SaghfBox.Name = "SaghfBox"
        Me.SaghfBox.Properties.Mask.BeepOnError = True
        Me.SaghfBox.Properties.Mask.EditMask = "c"
        Me.SaghfBox.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.SaghfBox.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.SaghfBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.SaghfBox.Size = New System.Drawing.Size(389, 22)
        Me.SaghfBox.StyleController = Me.MainLayout
        Me.SaghfBox.TabIndex = 5
        '
        'NameBox
        '
        Me.NameBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NameBox.EnterMoveNextControl = True
        Me.NameBox.Location = New System.Drawing.Point(12, 12)
        Me.NameBox.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.NameBox.Name = "NameBox"
        Me.NameBox.Size = New System.Drawing.Size(389, 22)
        Me.NameBox.StyleController = Me.MainLayout
        Me.NameBox.TabIndex = 4
        '
        'ZipCodeTXT
        '
        Me.ZipCodeTXT.Location = New System.Drawing.Point(12, 350)
        Me.ZipCodeTXT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ZipCodeTXT.Name = "ZipCodeTXT"
        Me.ZipCodeTXT.Size = New System.Drawing.Size(142, 22)
        Me.ZipCodeTXT.StyleController = Me.MainLayout
        Me.ZipCodeTXT.TabIndex = 24
        '
        'MeliCodeTXT
        '
        Me.MeliCodeTXT.Location = New System.Drawing.Point(259, 350)
        Me.MeliCodeTXT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MeliCodeTXT.Name = "MeliCodeTXT"
        Me.MeliCodeTXT.Size = New System.Drawing.Size(142, 22)
        Me.MeliCodeTXT.StyleController = Me.MainLayout
        Me.MeliCodeTXT.TabIndex = 25
        '
        'Tel2TXT
        '
        Me.Tel2TXT.Location = New System.Drawing.Point(12, 324)
        Me.Tel2TXT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Tel2TXT.Name = "Tel2TXT"
        Me.Tel2TXT.Size = New System.Drawing.Size(142, 22)
        Me.Tel2TXT.StyleController = Me.MainLayout
        Me.Tel2TXT.TabIndex = 27
        '
        'Tel1TXT
        '
        Me.Tel1TXT.Location = New System.Drawing.Point(259, 324)
        Me.Tel1TXT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Tel1TXT.Name = "Tel1TXT"
        Me.Tel1TXT.Size = New System.Drawing.Size(142, 22)
        Me.Tel1TXT.StyleController = Me.MainLayout
        Me.Tel1TXT.TabIndex = 28
        '
        'AddressTXT
        '
        Me.AddressTXT.Location = New System.Drawing.Point(12, 272)
        Me.AddressTXT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.AddressTXT.Name = "AddressTXT"
        Me.AddressTXT.Size = New System.Drawing.Size(389, 22)
        Me.AddressTXT.StyleController = Me.MainLayout
        Me.AddressTXT.TabIndex = 29
        '
        'Mobile2TXT
        '
        Me.Mobile2TXT.Location = New System.Drawing.Point(12, 298)
        Me.Mobile2TXT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Mobile2TXT.Name = "Mobile2TXT"
        Me.Mobile2TXT.Size = New System.Drawing.Size(142, 22)
        Me.Mobile2TXT.StyleController = Me.MainLayout
        Me.Mobile2TXT.TabIndex = 30
        '
        'Mobile1TXT
        '
        Me.Mobile1TXT.Location = New System.Drawing.Point(259, 298)
        Me.Mobile1TXT.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Mobile1TXT.Name = "Mobile1TXT"
        Me.Mobile1TXT.Size = New System.Drawing.Size(142, 22)
        Me.Mobile1TXT.StyleController = Me.MainLayout
        Me.Mobile1TXT.TabIndex = 31
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.NaneLay, Me.EmptySpaceItem1, Me.SaghfLay, Me.Group1Lay, Me.Group2Lay, Me.PersonKindLay, Me.GheimatLay, Me.SecureLevelLay, Me.CodeHesabLay, Me.BirthDayLay, Me.LayoutControlItem11, Me.LayoutControlItem10, Me.CommentLay, Me.Mobile1Lay, Me.Mobile2Lay, Me.AddressLay, Me.Tel1Lay, Me.Tel2Lay, Me.MeliCodeLay, Me.ZipCodeLay, Me.CreditLay, Me.MoarefLay, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.FirstNameBoxLay, Me.LastNameBoxLay, Me.FatherNameBoxLay})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(514, 513)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'NaneLay
        '
        Me.NaneLay.Control = Me.NameBox
        Me.NaneLay.Location = New System.Drawing.Point(0, 0)
        Me.NaneLay.Name = "NaneLay"
        Me.NaneLay.Size = New System.Drawing.Size(494, 26)
        Me.NaneLay.Text = "نام مشتری"
        Me.NaneLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 416)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(494, 25)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'SaghfLay
        '
        Me.SaghfLay.Control = Me.SaghfBox
        Me.SaghfLay.Location = New System.Drawing.Point(0, 52)
        Me.SaghfLay.Name = "SaghfLay"
        Me.SaghfLay.Size = New System.Drawing.Size(494, 26)
        Me.SaghfLay.Text = "سقف اعتباری"
        Me.SaghfLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'Group1Lay
        '
        Me.Group1Lay.Control = Me.Group1CMB
        Me.Group1Lay.Location = New System.Drawing.Point(0, 104)
        Me.Group1Lay.Name = "Group1Lay"
        Me.Group1Lay.Size = New System.Drawing.Size(494, 26)
        Me.Group1Lay.Text = "گروه اول"
        Me.Group1Lay.TextSize = New System.Drawing.Size(98, 17)
        '
        'Group2Lay
        '
        Me.Group2Lay.Control = Me.Group2CMB
        Me.Group2Lay.Location = New System.Drawing.Point(0, 130)
        Me.Group2Lay.Name = "Group2Lay"
        Me.Group2Lay.Size = New System.Drawing.Size(494, 26)
        Me.Group2Lay.Text = "گروه دوم"
        Me.Group2Lay.TextSize = New System.Drawing.Size(98, 17)
        '
        'PersonKindLay
        '
        Me.PersonKindLay.Control = Me.PersonKindCMB
        Me.PersonKindLay.Location = New System.Drawing.Point(0, 26)
        Me.PersonKindLay.Name = "PersonKindLay"
        Me.PersonKindLay.Size = New System.Drawing.Size(494, 26)
        Me.PersonKindLay.Text = "نوع شخص"
        Me.PersonKindLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'GheimatLay
        '
        Me.GheimatLay.Control = Me.GheimatCMB
        Me.GheimatLay.Location = New System.Drawing.Point(247, 156)
        Me.GheimatLay.Name = "GheimatLay"
        Me.GheimatLay.Size = New System.Drawing.Size(247, 26)
        Me.GheimatLay.Text = "گروه قیمت"
        Me.GheimatLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'SecureLevelLay
        '
        Me.SecureLevelLay.Control = Me.SecureLevelCMB
        Me.SecureLevelLay.Location = New System.Drawing.Point(0, 156)
        Me.SecureLevelLay.Name = "SecureLevelLay"
        Me.SecureLevelLay.Size = New System.Drawing.Size(247, 26)
        Me.SecureLevelLay.Text = "سطح دسترسی"
        Me.SecureLevelLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'CodeHesabLay
        '
        Me.CodeHesabLay.Control = Me.CodeHesabBox
        Me.CodeHesabLay.Location = New System.Drawing.Point(247, 182)
        Me.CodeHesabLay.Name = "CodeHesabLay"
        Me.CodeHesabLay.Size = New System.Drawing.Size(247, 26)
        Me.CodeHesabLay.Text = "کد انتخابی"
        Me.CodeHesabLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'BirthDayLay
        '
        Me.BirthDayLay.Control = Me.BirthDayTXT
        Me.BirthDayLay.Location = New System.Drawing.Point(0, 182)
        Me.BirthDayLay.Name = "BirthDayLay"
        Me.BirthDayLay.Size = New System.Drawing.Size(247, 26)
        Me.BirthDayLay.Text = "تاریخ تولد"
        Me.BirthDayLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.CancelBtn
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 441)
        Me.LayoutControlItem11.MaxSize = New System.Drawing.Size(94, 52)
        Me.LayoutControlItem11.MinSize = New System.Drawing.Size(94, 52)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(94, 52)
        Me.LayoutControlItem11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.SabtBtn
        Me.LayoutControlItem10.Location = New System.Drawing.Point(372, 441)
        Me.LayoutControlItem10.MaxSize = New System.Drawing.Size(122, 52)
        Me.LayoutControlItem10.MinSize = New System.Drawing.Size(122, 52)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(122, 52)
        Me.LayoutControlItem10.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'CommentLay
        '
        Me.CommentLay.Control = Me.CommentBox
        Me.CommentLay.Location = New System.Drawing.Point(0, 234)
        Me.CommentLay.Name = "CommentLay"
        Me.CommentLay.Size = New System.Drawing.Size(494, 26)
        Me.CommentLay.Text = "توضیحات"
        Me.CommentLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'Mobile1Lay
        '
        Me.Mobile1Lay.Control = Me.Mobile1TXT
        Me.Mobile1Lay.Location = New System.Drawing.Point(247, 286)
        Me.Mobile1Lay.Name = "Mobile1Lay"
        Me.Mobile1Lay.Size = New System.Drawing.Size(247, 26)
        Me.Mobile1Lay.Text = "موبایل 1"
        Me.Mobile1Lay.TextSize = New System.Drawing.Size(98, 17)
        '
        'Mobile2Lay
        '
        Me.Mobile2Lay.Control = Me.Mobile2TXT
        Me.Mobile2Lay.Location = New System.Drawing.Point(0, 286)
        Me.Mobile2Lay.Name = "Mobile2Lay"
        Me.Mobile2Lay.Size = New System.Drawing.Size(247, 26)
        Me.Mobile2Lay.Text = "موبایل 2"
        Me.Mobile2Lay.TextSize = New System.Drawing.Size(98, 17)
        '
        'AddressLay
        '
        Me.AddressLay.Control = Me.AddressTXT
        Me.AddressLay.Location = New System.Drawing.Point(0, 260)
        Me.AddressLay.Name = "AddressLay"
        Me.AddressLay.Size = New System.Drawing.Size(494, 26)
        Me.AddressLay.Text = "آدرس"
        Me.AddressLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'Tel1Lay
        '
        Me.Tel1Lay.Control = Me.Tel1TXT
        Me.Tel1Lay.Location = New System.Drawing.Point(247, 312)
        Me.Tel1Lay.Name = "Tel1Lay"
        Me.Tel1Lay.Size = New System.Drawing.Size(247, 26)
        Me.Tel1Lay.Text = "تلفن 1"
        Me.Tel1Lay.TextSize = New System.Drawing.Size(98, 17)
        '
        'Tel2Lay
        '
        Me.Tel2Lay.Control = Me.Tel2TXT
        Me.Tel2Lay.Location = New System.Drawing.Point(0, 312)
        Me.Tel2Lay.Name = "Tel2Lay"
        Me.Tel2Lay.Size = New System.Drawing.Size(247, 26)
        Me.Tel2Lay.Text = "تلفن 2"
        Me.Tel2Lay.TextSize = New System.Drawing.Size(98, 17)
        '
        'MeliCodeLay
        '
        Me.MeliCodeLay.Control = Me.MeliCodeTXT
        Me.MeliCodeLay.Location = New System.Drawing.Point(247, 338)
        Me.MeliCodeLay.Name = "MeliCodeLay"
        Me.MeliCodeLay.Size = New System.Drawing.Size(247, 26)
        Me.MeliCodeLay.Text = "کد ملی"
        Me.MeliCodeLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'ZipCodeLay
        '
        Me.ZipCodeLay.Control = Me.ZipCodeTXT
        Me.ZipCodeLay.Location = New System.Drawing.Point(0, 338)
        Me.ZipCodeLay.Name = "ZipCodeLay"
        Me.ZipCodeLay.Size = New System.Drawing.Size(247, 26)
        Me.ZipCodeLay.Text = "کد پستی"
        Me.ZipCodeLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'CreditLay
        '
        Me.CreditLay.Control = Me.CreditBOX
        Me.CreditLay.Location = New System.Drawing.Point(0, 78)
        Me.CreditLay.Name = "CreditLay"
        Me.CreditLay.Size = New System.Drawing.Size(494, 26)
        Me.CreditLay.Text = "اعتبار دفتری"
        Me.CreditLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'MoarefLay
        '
        Me.MoarefLay.Control = Me.MoarefBox
        Me.MoarefLay.Location = New System.Drawing.Point(0, 208)
        Me.MoarefLay.Name = "MoarefLay"
        Me.MoarefLay.Size = New System.Drawing.Size(494, 26)
        Me.MoarefLay.Text = "معرف"
        Me.MoarefLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.InsertToCustomerClubCHK
        Me.LayoutControlItem1.Location = New System.Drawing.Point(94, 441)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(278, 25)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.SendWelComMsgCHK
        Me.LayoutControlItem2.Location = New System.Drawing.Point(94, 466)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(278, 27)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'FirstNameBox
        '
        Me.FirstNameBox.Location = New System.Drawing.Point(259, 376)
        Me.FirstNameBox.Name = "FirstNameBox"
        Me.FirstNameBox.Size = New System.Drawing.Size(142, 22)
        Me.FirstNameBox.StyleController = Me.MainLayout
        Me.FirstNameBox.TabIndex = 36
        '
        'FirstNameBoxLay
        '
        Me.FirstNameBoxLay.Control = Me.FirstNameBox
        Me.FirstNameBoxLay.Location = New System.Drawing.Point(247, 364)
        Me.FirstNameBoxLay.Name = "FirstNameBoxLay"
        Me.FirstNameBoxLay.Size = New System.Drawing.Size(247, 26)
        Me.FirstNameBoxLay.Text = "نام"
        Me.FirstNameBoxLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'LastNameBox
        '
        Me.LastNameBox.Location = New System.Drawing.Point(12, 376)
        Me.LastNameBox.Name = "LastNameBox"
        Me.LastNameBox.Size = New System.Drawing.Size(142, 22)
        Me.LastNameBox.StyleController = Me.MainLayout
        Me.LastNameBox.TabIndex = 37
        '
        'LastNameBoxLay
        '
        Me.LastNameBoxLay.Control = Me.LastNameBox
        Me.LastNameBoxLay.Location = New System.Drawing.Point(0, 364)
        Me.LastNameBoxLay.Name = "LastNameBoxLay"
        Me.LastNameBoxLay.Size = New System.Drawing.Size(247, 26)
        Me.LastNameBoxLay.Text = "نام خانوادگی"
        Me.LastNameBoxLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'FatherNameBox
        '
        Me.FatherNameBox.Location = New System.Drawing.Point(12, 402)
        Me.FatherNameBox.Name = "FatherNameBox"
        Me.FatherNameBox.Size = New System.Drawing.Size(389, 22)
        Me.FatherNameBox.StyleController = Me.MainLayout
        Me.FatherNameBox.TabIndex = 38
        '
        'FatherNameBoxLay
        '
        Me.FatherNameBoxLay.Control = Me.FatherNameBox
        Me.FatherNameBoxLay.Location = New System.Drawing.Point(0, 390)
        Me.FatherNameBoxLay.Name = "FatherNameBoxLay"
        Me.FatherNameBoxLay.Size = New System.Drawing.Size(494, 26)
        Me.FatherNameBoxLay.Text = "نام پدر"
        Me.FatherNameBoxLay.TextSize = New System.Drawing.Size(98, 17)
        '
        'AddCustomerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 513)
        Me.Controls.Add(Me.MainLayout)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "AddCustomerForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعریف مشتری فروشگاه"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.SendWelComMsgCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InsertToCustomerClubCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoarefBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CreditBOX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BirthDayTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodeHesabBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecureLevelCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GheimatCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PersonKindCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group2CMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group1CMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaghfBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZipCodeTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MeliCodeTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tel2TXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tel1TXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddressTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mobile2TXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mobile1TXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NaneLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaghfLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group1Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Group2Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PersonKindLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GheimatLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SecureLevelLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CodeHesabLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BirthDayLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommentLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mobile1Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mobile2Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddressLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tel1Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Tel2Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MeliCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ZipCodeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CreditLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoarefLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstNameBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LastNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LastNameBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FatherNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FatherNameBoxLay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents NameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NaneLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents SaghfBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SaghfLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Group1CMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Group1Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Group2CMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Group2Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents PersonKindCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents PersonKindLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GheimatCMB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GheimatLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SecureLevelCMB As SecureLevelComboBox
    Friend WithEvents SecureLevelLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CodeHesabBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CodeHesabLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BirthDayTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BirthDayLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SabtBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CommentBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ZipCodeTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents MeliCodeTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Tel2TXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Tel1TXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents AddressTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Mobile2TXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Mobile1TXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CommentLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Mobile1Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Mobile2Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AddressLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Tel1Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Tel2Lay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MeliCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ZipCodeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CreditBOX As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CreditLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MoarefBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents MoarefLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SendWelComMsgCHK As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents InsertToCustomerClubCHK As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FatherNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LastNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents FirstNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents FirstNameBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LastNameBoxLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FatherNameBoxLay As DevExpress.XtraLayout.LayoutControlItem
End Class
