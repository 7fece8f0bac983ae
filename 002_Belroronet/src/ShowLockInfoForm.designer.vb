Partial Class ShowLockInfoForm
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShowLockInfoForm))
        Me.MainPNL = New System.Windows.Forms.Panel()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.DeActiveSoftwareLockBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SoftwareActivateBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.userNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit32 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit31 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit30 = New DevExpress.XtraEditors.CheckEdit()
        Me.FullFeatureRequestBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.NetworkUserCountBOX = New DevExpress.XtraEditors.SpinEdit()
        Me.HIDBOX = New DevExpress.XtraEditors.TextEdit()
        Me.ValidDateLBL = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit15 = New DevExpress.XtraEditors.CheckEdit()
        Me.DeActiveLBL = New DevExpress.XtraEditors.TextEdit()
        Me.NetWorkStatusLBL = New DevExpress.XtraEditors.TextEdit()
        Me.OwnerNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.InvoiceDateBox = New DevExpress.XtraEditors.TextEdit()
        Me.InvoiceNoBox = New DevExpress.XtraEditors.TextEdit()
        Me.LockCommentBox = New DevExpress.XtraEditors.TextEdit()
        Me.SpecialIDBox = New DevExpress.XtraEditors.TextEdit()
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit4 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit5 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit6 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit7 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit8 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit9 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit10 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit11 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit27 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit12 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit13 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit29 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit28 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit14 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit16 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit17 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit18 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit19 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit20 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit26 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit25 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit24 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit23 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit22 = New DevExpress.XtraEditors.CheckEdit()
        Me.PrintBarcodeBox = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit21 = New DevExpress.XtraEditors.CheckEdit()
        Me.MultiCurrencyChk = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SplitterItem1 = New DevExpress.XtraLayout.SplitterItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem2 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.SimpleLabelItem1 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.ChkGroupLay = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.F0Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F1Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F2Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F3Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F4Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F5Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F6Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F7Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F8Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F9Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F10Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F11Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F12Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F13Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F14Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F15Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F16Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F17Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F18Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F19Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F20Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F21Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F22Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F23Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F24Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F25Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F26Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F27Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F28Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F29Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F30Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F31Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.F32Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.F33Lay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.MainPNL.SuspendLayout()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.userNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit32.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit31.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit30.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetworkUserCountBOX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HIDBOX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ValidDateLBL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DeActiveLBL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NetWorkStatusLBL.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OwnerNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceDateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InvoiceNoBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LockCommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpecialIDBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit27.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit29.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit28.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit26.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit25.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit24.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrintBarcodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MultiCurrencyChk.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChkGroupLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F0Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F1Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F2Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F3Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F4Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F5Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F6Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F7Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F8Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F9Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F10Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F11Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F12Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F13Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F14Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F15Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F16Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F17Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F18Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F19Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F20Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F21Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F22Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F23Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F24Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F25Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F26Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F27Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F28Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F29Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F30Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F31Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F32Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.F33Lay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainPNL
        '
        Me.MainPNL.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MainPNL.Controls.Add(Me.LayoutControl1)
        resources.ApplyResources(Me.MainPNL, "MainPNL")
        Me.MainPNL.Name = "MainPNL"
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.DeActiveSoftwareLockBtn)
        Me.LayoutControl1.Controls.Add(Me.SoftwareActivateBTN)
        Me.LayoutControl1.Controls.Add(Me.userNameBox)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit32)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit31)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit30)
        Me.LayoutControl1.Controls.Add(Me.FullFeatureRequestBtn)
        Me.LayoutControl1.Controls.Add(Me.NetworkUserCountBOX)
        Me.LayoutControl1.Controls.Add(Me.HIDBOX)
        Me.LayoutControl1.Controls.Add(Me.ValidDateLBL)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit15)
        Me.LayoutControl1.Controls.Add(Me.DeActiveLBL)
        Me.LayoutControl1.Controls.Add(Me.NetWorkStatusLBL)
        Me.LayoutControl1.Controls.Add(Me.OwnerNameBox)
        Me.LayoutControl1.Controls.Add(Me.InvoiceDateBox)
        Me.LayoutControl1.Controls.Add(Me.InvoiceNoBox)
        Me.LayoutControl1.Controls.Add(Me.LockCommentBox)
        Me.LayoutControl1.Controls.Add(Me.SpecialIDBox)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit2)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit3)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit4)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit5)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit6)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit7)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit8)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit9)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit10)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit11)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit27)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit12)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit13)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit1)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit29)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit28)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit14)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit16)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit17)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit18)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit19)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit20)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit26)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit25)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit24)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit23)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit22)
        Me.LayoutControl1.Controls.Add(Me.PrintBarcodeBox)
        Me.LayoutControl1.Controls.Add(Me.CheckEdit21)
        Me.LayoutControl1.Controls.Add(Me.MultiCurrencyChk)
        resources.ApplyResources(Me.LayoutControl1, "LayoutControl1")
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(1033, 65, 812, 530))
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        '
        'DeActiveSoftwareLockBtn
        '
        resources.ApplyResources(Me.DeActiveSoftwareLockBtn, "DeActiveSoftwareLockBtn")
        Me.DeActiveSoftwareLockBtn.Name = "DeActiveSoftwareLockBtn"
        Me.DeActiveSoftwareLockBtn.StyleController = Me.LayoutControl1
        '
        'SoftwareActivateBTN
        '
        resources.ApplyResources(Me.SoftwareActivateBTN, "SoftwareActivateBTN")
        Me.SoftwareActivateBTN.Name = "SoftwareActivateBTN"
        Me.SoftwareActivateBTN.StyleController = Me.LayoutControl1
        '
        'userNameBox
        '
        resources.ApplyResources(Me.userNameBox, "userNameBox")
        Me.userNameBox.Name = "userNameBox"
        Me.userNameBox.Properties.Mask.BeepOnError = CType(resources.GetObject("userNameBox.Properties.Mask.BeepOnError"), Boolean)
        Me.userNameBox.Properties.Mask.EditMask = resources.GetString("userNameBox.Properties.Mask.EditMask")
        Me.userNameBox.Properties.Mask.MaskType = CType(resources.GetObject("userNameBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.userNameBox.StyleController = Me.LayoutControl1
        '
        'CheckEdit32
        '
        resources.ApplyResources(Me.CheckEdit32, "CheckEdit32")
        Me.CheckEdit32.Name = "CheckEdit32"
        Me.CheckEdit32.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit32.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit32.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit32.Properties.Caption = resources.GetString("CheckEdit32.Properties.Caption")
        Me.CheckEdit32.StyleController = Me.LayoutControl1
        Me.CheckEdit32.Tag = "33"
        '
        'CheckEdit31
        '
        resources.ApplyResources(Me.CheckEdit31, "CheckEdit31")
        Me.CheckEdit31.Name = "CheckEdit31"
        Me.CheckEdit31.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit31.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit31.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit31.Properties.Caption = resources.GetString("CheckEdit31.Properties.Caption")
        Me.CheckEdit31.StyleController = Me.LayoutControl1
        Me.CheckEdit31.Tag = "1"
        '
        'CheckEdit30
        '
        resources.ApplyResources(Me.CheckEdit30, "CheckEdit30")
        Me.CheckEdit30.Name = "CheckEdit30"
        Me.CheckEdit30.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit30.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit30.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit30.Properties.Caption = resources.GetString("CheckEdit30.Properties.Caption")
        Me.CheckEdit30.StyleController = Me.LayoutControl1
        Me.CheckEdit30.Tag = "0"
        '
        'FullFeatureRequestBtn
        '
        resources.ApplyResources(Me.FullFeatureRequestBtn, "FullFeatureRequestBtn")
        Me.FullFeatureRequestBtn.Name = "FullFeatureRequestBtn"
        Me.FullFeatureRequestBtn.StyleController = Me.LayoutControl1
        '
        'NetworkUserCountBOX
        '
        resources.ApplyResources(Me.NetworkUserCountBOX, "NetworkUserCountBOX")
        Me.NetworkUserCountBOX.Name = "NetworkUserCountBOX"
        Me.NetworkUserCountBOX.Properties.Appearance.BackColor = CType(resources.GetObject("NetworkUserCountBOX.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.NetworkUserCountBOX.Properties.Appearance.ForeColor = CType(resources.GetObject("NetworkUserCountBOX.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.NetworkUserCountBOX.Properties.Appearance.Options.UseBackColor = True
        Me.NetworkUserCountBOX.Properties.Appearance.Options.UseForeColor = True
        Me.NetworkUserCountBOX.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.NetworkUserCountBOX.Properties.IsFloatValue = False
        Me.NetworkUserCountBOX.Properties.Mask.EditMask = resources.GetString("NetworkUserCountBOX.Properties.Mask.EditMask")
        Me.NetworkUserCountBOX.Properties.MaxValue = New Decimal(New Integer() {32, 0, 0, 0})
        Me.NetworkUserCountBOX.Properties.NullText = resources.GetString("NetworkUserCountBOX.Properties.NullText")
        Me.NetworkUserCountBOX.Properties.ReadOnly = True
        Me.NetworkUserCountBOX.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        Me.NetworkUserCountBOX.StyleController = Me.LayoutControl1
        '
        'HIDBOX
        '
        resources.ApplyResources(Me.HIDBOX, "HIDBOX")
        Me.HIDBOX.Name = "HIDBOX"
        Me.HIDBOX.StyleController = Me.LayoutControl1
        '
        'ValidDateLBL
        '
        resources.ApplyResources(Me.ValidDateLBL, "ValidDateLBL")
        Me.ValidDateLBL.Name = "ValidDateLBL"
        Me.ValidDateLBL.StyleController = Me.LayoutControl1
        '
        'CheckEdit15
        '
        resources.ApplyResources(Me.CheckEdit15, "CheckEdit15")
        Me.CheckEdit15.Name = "CheckEdit15"
        Me.CheckEdit15.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit15.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit15.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit15.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit15.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit15.Properties.Caption = resources.GetString("CheckEdit15.Properties.Caption")
        Me.CheckEdit15.Properties.ReadOnly = True
        Me.CheckEdit15.StyleController = Me.LayoutControl1
        Me.CheckEdit15.Tag = "15"
        '
        'DeActiveLBL
        '
        resources.ApplyResources(Me.DeActiveLBL, "DeActiveLBL")
        Me.DeActiveLBL.Name = "DeActiveLBL"
        Me.DeActiveLBL.StyleController = Me.LayoutControl1
        '
        'NetWorkStatusLBL
        '
        resources.ApplyResources(Me.NetWorkStatusLBL, "NetWorkStatusLBL")
        Me.NetWorkStatusLBL.Name = "NetWorkStatusLBL"
        Me.NetWorkStatusLBL.StyleController = Me.LayoutControl1
        '
        'OwnerNameBox
        '
        resources.ApplyResources(Me.OwnerNameBox, "OwnerNameBox")
        Me.OwnerNameBox.Name = "OwnerNameBox"
        Me.OwnerNameBox.StyleController = Me.LayoutControl1
        '
        'InvoiceDateBox
        '
        resources.ApplyResources(Me.InvoiceDateBox, "InvoiceDateBox")
        Me.InvoiceDateBox.Name = "InvoiceDateBox"
        Me.InvoiceDateBox.StyleController = Me.LayoutControl1
        '
        'InvoiceNoBox
        '
        resources.ApplyResources(Me.InvoiceNoBox, "InvoiceNoBox")
        Me.InvoiceNoBox.Name = "InvoiceNoBox"
        Me.InvoiceNoBox.StyleController = Me.LayoutControl1
        '
        'LockCommentBox
        '
        resources.ApplyResources(Me.LockCommentBox, "LockCommentBox")
        Me.LockCommentBox.Name = "LockCommentBox"
        Me.LockCommentBox.StyleController = Me.LayoutControl1
        '
        'SpecialIDBox
        '
        resources.ApplyResources(Me.SpecialIDBox, "SpecialIDBox")
        Me.SpecialIDBox.Name = "SpecialIDBox"
        Me.SpecialIDBox.StyleController = Me.LayoutControl1
        '
        'CheckEdit2
        '
        resources.ApplyResources(Me.CheckEdit2, "CheckEdit2")
        Me.CheckEdit2.Name = "CheckEdit2"
        Me.CheckEdit2.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit2.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit2.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit2.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit2.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit2.Properties.Caption = resources.GetString("CheckEdit2.Properties.Caption")
        Me.CheckEdit2.Properties.ReadOnly = True
        Me.CheckEdit2.StyleController = Me.LayoutControl1
        Me.CheckEdit2.Tag = "2"
        '
        'CheckEdit3
        '
        resources.ApplyResources(Me.CheckEdit3, "CheckEdit3")
        Me.CheckEdit3.Name = "CheckEdit3"
        Me.CheckEdit3.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit3.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit3.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit3.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit3.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit3.Properties.Caption = resources.GetString("CheckEdit3.Properties.Caption")
        Me.CheckEdit3.Properties.ReadOnly = True
        Me.CheckEdit3.StyleController = Me.LayoutControl1
        Me.CheckEdit3.Tag = "3"
        '
        'CheckEdit4
        '
        resources.ApplyResources(Me.CheckEdit4, "CheckEdit4")
        Me.CheckEdit4.Name = "CheckEdit4"
        Me.CheckEdit4.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit4.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit4.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit4.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit4.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit4.Properties.Caption = resources.GetString("CheckEdit4.Properties.Caption")
        Me.CheckEdit4.Properties.ReadOnly = True
        Me.CheckEdit4.StyleController = Me.LayoutControl1
        Me.CheckEdit4.Tag = "4"
        '
        'CheckEdit5
        '
        resources.ApplyResources(Me.CheckEdit5, "CheckEdit5")
        Me.CheckEdit5.Name = "CheckEdit5"
        Me.CheckEdit5.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit5.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit5.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit5.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit5.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit5.Properties.Caption = resources.GetString("CheckEdit5.Properties.Caption")
        Me.CheckEdit5.Properties.ReadOnly = True
        Me.CheckEdit5.StyleController = Me.LayoutControl1
        Me.CheckEdit5.Tag = "5"
        '
        'CheckEdit6
        '
        resources.ApplyResources(Me.CheckEdit6, "CheckEdit6")
        Me.CheckEdit6.Name = "CheckEdit6"
        Me.CheckEdit6.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit6.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit6.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit6.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit6.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit6.Properties.Caption = resources.GetString("CheckEdit6.Properties.Caption")
        Me.CheckEdit6.Properties.ReadOnly = True
        Me.CheckEdit6.StyleController = Me.LayoutControl1
        Me.CheckEdit6.Tag = "6"
        '
        'CheckEdit7
        '
        resources.ApplyResources(Me.CheckEdit7, "CheckEdit7")
        Me.CheckEdit7.Name = "CheckEdit7"
        Me.CheckEdit7.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit7.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit7.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit7.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit7.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit7.Properties.Caption = resources.GetString("CheckEdit7.Properties.Caption")
        Me.CheckEdit7.Properties.ReadOnly = True
        Me.CheckEdit7.StyleController = Me.LayoutControl1
        Me.CheckEdit7.Tag = "7"
        '
        'CheckEdit8
        '
        resources.ApplyResources(Me.CheckEdit8, "CheckEdit8")
        Me.CheckEdit8.Name = "CheckEdit8"
        Me.CheckEdit8.Properties.Appearance.BackColor = CType(resources.GetObject("CheckEdit8.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.CheckEdit8.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit8.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit8.Properties.Appearance.Options.UseBackColor = True
        Me.CheckEdit8.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit8.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit8.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit8.Properties.Caption = resources.GetString("CheckEdit8.Properties.Caption")
        Me.CheckEdit8.Properties.ReadOnly = True
        Me.CheckEdit8.StyleController = Me.LayoutControl1
        Me.CheckEdit8.Tag = "8"
        '
        'CheckEdit9
        '
        resources.ApplyResources(Me.CheckEdit9, "CheckEdit9")
        Me.CheckEdit9.Name = "CheckEdit9"
        Me.CheckEdit9.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit9.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit9.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit9.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit9.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit9.Properties.Caption = resources.GetString("CheckEdit9.Properties.Caption")
        Me.CheckEdit9.Properties.ReadOnly = True
        Me.CheckEdit9.StyleController = Me.LayoutControl1
        Me.CheckEdit9.Tag = "9"
        '
        'CheckEdit10
        '
        resources.ApplyResources(Me.CheckEdit10, "CheckEdit10")
        Me.CheckEdit10.Name = "CheckEdit10"
        Me.CheckEdit10.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit10.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit10.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit10.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit10.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit10.Properties.Caption = resources.GetString("CheckEdit10.Properties.Caption")
        Me.CheckEdit10.Properties.ReadOnly = True
        Me.CheckEdit10.StyleController = Me.LayoutControl1
        Me.CheckEdit10.Tag = "10"
        '
        'CheckEdit11
        '
        resources.ApplyResources(Me.CheckEdit11, "CheckEdit11")
        Me.CheckEdit11.Name = "CheckEdit11"
        Me.CheckEdit11.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit11.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit11.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit11.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit11.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit11.Properties.Caption = resources.GetString("CheckEdit11.Properties.Caption")
        Me.CheckEdit11.Properties.ReadOnly = True
        Me.CheckEdit11.StyleController = Me.LayoutControl1
        Me.CheckEdit11.Tag = "11"
        '
        'CheckEdit27
        '
        resources.ApplyResources(Me.CheckEdit27, "CheckEdit27")
        Me.CheckEdit27.Name = "CheckEdit27"
        Me.CheckEdit27.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit27.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit27.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit27.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit27.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit27.Properties.Caption = resources.GetString("CheckEdit27.Properties.Caption")
        Me.CheckEdit27.Properties.ReadOnly = True
        Me.CheckEdit27.StyleController = Me.LayoutControl1
        Me.CheckEdit27.Tag = "29"
        '
        'CheckEdit12
        '
        resources.ApplyResources(Me.CheckEdit12, "CheckEdit12")
        Me.CheckEdit12.Name = "CheckEdit12"
        Me.CheckEdit12.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit12.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit12.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit12.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit12.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit12.Properties.Caption = resources.GetString("CheckEdit12.Properties.Caption")
        Me.CheckEdit12.Properties.ReadOnly = True
        Me.CheckEdit12.StyleController = Me.LayoutControl1
        Me.CheckEdit12.Tag = "12"
        '
        'CheckEdit13
        '
        resources.ApplyResources(Me.CheckEdit13, "CheckEdit13")
        Me.CheckEdit13.Name = "CheckEdit13"
        Me.CheckEdit13.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit13.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit13.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit13.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit13.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit13.Properties.Caption = resources.GetString("CheckEdit13.Properties.Caption")
        Me.CheckEdit13.Properties.ReadOnly = True
        Me.CheckEdit13.StyleController = Me.LayoutControl1
        Me.CheckEdit13.Tag = "13"
        '
        'CheckEdit1
        '
        resources.ApplyResources(Me.CheckEdit1, "CheckEdit1")
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit1.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit1.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit1.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit1.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit1.Properties.Caption = resources.GetString("CheckEdit1.Properties.Caption")
        Me.CheckEdit1.Properties.ReadOnly = True
        Me.CheckEdit1.StyleController = Me.LayoutControl1
        Me.CheckEdit1.Tag = "32"
        '
        'CheckEdit29
        '
        resources.ApplyResources(Me.CheckEdit29, "CheckEdit29")
        Me.CheckEdit29.Name = "CheckEdit29"
        Me.CheckEdit29.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit29.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit29.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit29.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit29.Properties.Caption = resources.GetString("CheckEdit29.Properties.Caption")
        Me.CheckEdit29.StyleController = Me.LayoutControl1
        Me.CheckEdit29.Tag = "31"
        '
        'CheckEdit28
        '
        resources.ApplyResources(Me.CheckEdit28, "CheckEdit28")
        Me.CheckEdit28.Name = "CheckEdit28"
        Me.CheckEdit28.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit28.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit28.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit28.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit28.Properties.Caption = resources.GetString("CheckEdit28.Properties.Caption")
        Me.CheckEdit28.StyleController = Me.LayoutControl1
        Me.CheckEdit28.Tag = "30"
        '
        'CheckEdit14
        '
        resources.ApplyResources(Me.CheckEdit14, "CheckEdit14")
        Me.CheckEdit14.Name = "CheckEdit14"
        Me.CheckEdit14.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit14.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit14.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit14.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit14.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit14.Properties.Caption = resources.GetString("CheckEdit14.Properties.Caption")
        Me.CheckEdit14.Properties.ReadOnly = True
        Me.CheckEdit14.StyleController = Me.LayoutControl1
        Me.CheckEdit14.Tag = "14"
        '
        'CheckEdit16
        '
        resources.ApplyResources(Me.CheckEdit16, "CheckEdit16")
        Me.CheckEdit16.Name = "CheckEdit16"
        Me.CheckEdit16.Properties.Appearance.BackColor = CType(resources.GetObject("CheckEdit16.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.CheckEdit16.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit16.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit16.Properties.Appearance.Options.UseBackColor = True
        Me.CheckEdit16.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit16.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit16.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit16.Properties.Caption = resources.GetString("CheckEdit16.Properties.Caption")
        Me.CheckEdit16.Properties.ReadOnly = True
        Me.CheckEdit16.StyleController = Me.LayoutControl1
        Me.CheckEdit16.Tag = "16"
        '
        'CheckEdit17
        '
        resources.ApplyResources(Me.CheckEdit17, "CheckEdit17")
        Me.CheckEdit17.Name = "CheckEdit17"
        Me.CheckEdit17.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit17.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit17.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit17.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit17.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit17.Properties.Caption = resources.GetString("CheckEdit17.Properties.Caption")
        Me.CheckEdit17.Properties.ReadOnly = True
        Me.CheckEdit17.StyleController = Me.LayoutControl1
        Me.CheckEdit17.Tag = "17"
        '
        'CheckEdit18
        '
        resources.ApplyResources(Me.CheckEdit18, "CheckEdit18")
        Me.CheckEdit18.Name = "CheckEdit18"
        Me.CheckEdit18.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit18.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit18.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit18.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit18.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit18.Properties.Caption = resources.GetString("CheckEdit18.Properties.Caption")
        Me.CheckEdit18.Properties.ReadOnly = True
        Me.CheckEdit18.StyleController = Me.LayoutControl1
        Me.CheckEdit18.Tag = "18"
        '
        'CheckEdit19
        '
        resources.ApplyResources(Me.CheckEdit19, "CheckEdit19")
        Me.CheckEdit19.Name = "CheckEdit19"
        Me.CheckEdit19.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit19.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit19.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit19.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit19.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit19.Properties.Caption = resources.GetString("CheckEdit19.Properties.Caption")
        Me.CheckEdit19.Properties.ReadOnly = True
        Me.CheckEdit19.StyleController = Me.LayoutControl1
        Me.CheckEdit19.Tag = "19"
        '
        'CheckEdit20
        '
        resources.ApplyResources(Me.CheckEdit20, "CheckEdit20")
        Me.CheckEdit20.Name = "CheckEdit20"
        Me.CheckEdit20.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit20.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit20.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit20.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit20.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit20.Properties.Caption = resources.GetString("CheckEdit20.Properties.Caption")
        Me.CheckEdit20.Properties.ReadOnly = True
        Me.CheckEdit20.StyleController = Me.LayoutControl1
        Me.CheckEdit20.Tag = "20"
        '
        'CheckEdit26
        '
        resources.ApplyResources(Me.CheckEdit26, "CheckEdit26")
        Me.CheckEdit26.Name = "CheckEdit26"
        Me.CheckEdit26.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit26.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit26.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit26.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit26.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit26.Properties.Caption = resources.GetString("CheckEdit26.Properties.Caption")
        Me.CheckEdit26.Properties.ReadOnly = True
        Me.CheckEdit26.StyleController = Me.LayoutControl1
        Me.CheckEdit26.Tag = "28"
        '
        'CheckEdit25
        '
        resources.ApplyResources(Me.CheckEdit25, "CheckEdit25")
        Me.CheckEdit25.Name = "CheckEdit25"
        Me.CheckEdit25.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit25.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit25.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit25.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit25.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit25.Properties.Caption = resources.GetString("CheckEdit25.Properties.Caption")
        Me.CheckEdit25.Properties.ReadOnly = True
        Me.CheckEdit25.StyleController = Me.LayoutControl1
        Me.CheckEdit25.Tag = "27"
        '
        'CheckEdit24
        '
        resources.ApplyResources(Me.CheckEdit24, "CheckEdit24")
        Me.CheckEdit24.Name = "CheckEdit24"
        Me.CheckEdit24.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit24.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit24.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit24.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit24.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit24.Properties.Caption = resources.GetString("CheckEdit24.Properties.Caption")
        Me.CheckEdit24.Properties.ReadOnly = True
        Me.CheckEdit24.StyleController = Me.LayoutControl1
        Me.CheckEdit24.Tag = "26"
        '
        'CheckEdit23
        '
        resources.ApplyResources(Me.CheckEdit23, "CheckEdit23")
        Me.CheckEdit23.Name = "CheckEdit23"
        Me.CheckEdit23.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit23.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit23.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit23.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit23.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit23.Properties.Caption = resources.GetString("CheckEdit23.Properties.Caption")
        Me.CheckEdit23.Properties.ReadOnly = True
        Me.CheckEdit23.StyleController = Me.LayoutControl1
        Me.CheckEdit23.Tag = "25"
        '
        'CheckEdit22
        '
        resources.ApplyResources(Me.CheckEdit22, "CheckEdit22")
        Me.CheckEdit22.Name = "CheckEdit22"
        Me.CheckEdit22.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit22.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit22.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit22.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit22.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit22.Properties.Caption = resources.GetString("CheckEdit22.Properties.Caption")
        Me.CheckEdit22.Properties.ReadOnly = True
        Me.CheckEdit22.StyleController = Me.LayoutControl1
        Me.CheckEdit22.Tag = "24"
        '
        'PrintBarcodeBox
        '
        resources.ApplyResources(Me.PrintBarcodeBox, "PrintBarcodeBox")
        Me.PrintBarcodeBox.Name = "PrintBarcodeBox"
        Me.PrintBarcodeBox.Properties.Appearance.ForeColor = CType(resources.GetObject("PrintBarcodeBox.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.PrintBarcodeBox.Properties.Appearance.Options.UseForeColor = True
        Me.PrintBarcodeBox.Properties.Appearance.Options.UseTextOptions = True
        Me.PrintBarcodeBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.PrintBarcodeBox.Properties.Caption = resources.GetString("PrintBarcodeBox.Properties.Caption")
        Me.PrintBarcodeBox.Properties.ReadOnly = True
        Me.PrintBarcodeBox.StyleController = Me.LayoutControl1
        Me.PrintBarcodeBox.Tag = "21"
        '
        'CheckEdit21
        '
        resources.ApplyResources(Me.CheckEdit21, "CheckEdit21")
        Me.CheckEdit21.Name = "CheckEdit21"
        Me.CheckEdit21.Properties.Appearance.ForeColor = CType(resources.GetObject("CheckEdit21.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.CheckEdit21.Properties.Appearance.Options.UseForeColor = True
        Me.CheckEdit21.Properties.Appearance.Options.UseTextOptions = True
        Me.CheckEdit21.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.CheckEdit21.Properties.Caption = resources.GetString("CheckEdit21.Properties.Caption")
        Me.CheckEdit21.Properties.ReadOnly = True
        Me.CheckEdit21.StyleController = Me.LayoutControl1
        Me.CheckEdit21.Tag = "23"
        '
        'MultiCurrencyChk
        '
        resources.ApplyResources(Me.MultiCurrencyChk, "MultiCurrencyChk")
        Me.MultiCurrencyChk.Name = "MultiCurrencyChk"
        Me.MultiCurrencyChk.Properties.Appearance.ForeColor = CType(resources.GetObject("MultiCurrencyChk.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.MultiCurrencyChk.Properties.Appearance.Options.UseForeColor = True
        Me.MultiCurrencyChk.Properties.Appearance.Options.UseTextOptions = True
        Me.MultiCurrencyChk.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.MultiCurrencyChk.Properties.Caption = resources.GetString("MultiCurrencyChk.Properties.Caption")
        Me.MultiCurrencyChk.Properties.ReadOnly = True
        Me.MultiCurrencyChk.StyleController = Me.LayoutControl1
        Me.MultiCurrencyChk.Tag = "22"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.SplitterItem1, Me.LayoutControlItem2, Me.SimpleLabelItem2, Me.SimpleLabelItem1, Me.ChkGroupLay, Me.LayoutControlGroup4})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1176, 751)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem9, Me.LayoutControlItem5, Me.LayoutControlItem7, Me.LayoutControlItem8})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(703, 45)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(453, 126)
        resources.ApplyResources(Me.LayoutControlGroup2, "LayoutControlGroup2")
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.HIDBOX
        Me.LayoutControlItem4.Location = New System.Drawing.Point(214, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(215, 26)
        resources.ApplyResources(Me.LayoutControlItem4, "LayoutControlItem4")
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(77, 17)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.NetWorkStatusLBL
        Me.LayoutControlItem9.Location = New System.Drawing.Point(214, 26)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(215, 26)
        resources.ApplyResources(Me.LayoutControlItem9, "LayoutControlItem9")
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(77, 17)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.ValidDateLBL
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(214, 26)
        resources.ApplyResources(Me.LayoutControlItem5, "LayoutControlItem5")
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(77, 17)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.AppearanceItemCaption.ForeColor = CType(resources.GetObject("LayoutControlItem7.AppearanceItemCaption.ForeColor"), System.Drawing.Color)
        Me.LayoutControlItem7.AppearanceItemCaption.Options.UseForeColor = True
        Me.LayoutControlItem7.Control = Me.NetworkUserCountBOX
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(214, 26)
        resources.ApplyResources(Me.LayoutControlItem7, "LayoutControlItem7")
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(77, 17)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.DeActiveLBL
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(429, 26)
        resources.ApplyResources(Me.LayoutControlItem8, "LayoutControlItem8")
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(77, 17)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem11, Me.LayoutControlItem13, Me.LayoutControlItem10, Me.LayoutControlItem12})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(703, 171)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(453, 126)
        resources.ApplyResources(Me.LayoutControlGroup3, "LayoutControlGroup3")
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.OwnerNameBox
        Me.LayoutControlItem1.Location = New System.Drawing.Point(214, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(215, 26)
        resources.ApplyResources(Me.LayoutControlItem1, "LayoutControlItem1")
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(77, 17)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.InvoiceNoBox
        Me.LayoutControlItem11.Location = New System.Drawing.Point(214, 26)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(215, 26)
        resources.ApplyResources(Me.LayoutControlItem11, "LayoutControlItem11")
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(77, 17)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.SpecialIDBox
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(429, 26)
        resources.ApplyResources(Me.LayoutControlItem13, "LayoutControlItem13")
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(77, 17)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.InvoiceDateBox
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(214, 26)
        resources.ApplyResources(Me.LayoutControlItem10, "LayoutControlItem10")
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(77, 17)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.LockCommentBox
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(214, 26)
        resources.ApplyResources(Me.LayoutControlItem12, "LayoutControlItem12")
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(77, 17)
        '
        'SplitterItem1
        '
        Me.SplitterItem1.AllowHotTrack = True
        Me.SplitterItem1.Location = New System.Drawing.Point(688, 0)
        Me.SplitterItem1.Name = "SplitterItem1"
        Me.SplitterItem1.Size = New System.Drawing.Size(15, 731)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.FullFeatureRequestBtn
        Me.LayoutControlItem2.Location = New System.Drawing.Point(703, 424)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(453, 307)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'SimpleLabelItem2
        '
        Me.SimpleLabelItem2.AllowHotTrack = False
        Me.SimpleLabelItem2.AppearanceItemCaption.ForeColor = CType(resources.GetObject("SimpleLabelItem2.AppearanceItemCaption.ForeColor"), System.Drawing.Color)
        Me.SimpleLabelItem2.AppearanceItemCaption.Options.UseForeColor = True
        Me.SimpleLabelItem2.Location = New System.Drawing.Point(703, 21)
        Me.SimpleLabelItem2.Name = "SimpleLabelItem2"
        Me.SimpleLabelItem2.Size = New System.Drawing.Size(453, 24)
        resources.ApplyResources(Me.SimpleLabelItem2, "SimpleLabelItem2")
        Me.SimpleLabelItem2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.SimpleLabelItem2.TextSize = New System.Drawing.Size(57, 20)
        '
        'SimpleLabelItem1
        '
        Me.SimpleLabelItem1.AllowHotTrack = False
        Me.SimpleLabelItem1.AppearanceItemCaption.ForeColor = CType(resources.GetObject("SimpleLabelItem1.AppearanceItemCaption.ForeColor"), System.Drawing.Color)
        Me.SimpleLabelItem1.AppearanceItemCaption.Options.UseForeColor = True
        Me.SimpleLabelItem1.Location = New System.Drawing.Point(703, 0)
        Me.SimpleLabelItem1.Name = "SimpleLabelItem1"
        Me.SimpleLabelItem1.Size = New System.Drawing.Size(453, 21)
        resources.ApplyResources(Me.SimpleLabelItem1, "SimpleLabelItem1")
        Me.SimpleLabelItem1.TextSize = New System.Drawing.Size(77, 17)
        '
        'ChkGroupLay
        '
        Me.ChkGroupLay.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.F0Lay, Me.F1Lay, Me.F2Lay, Me.F3Lay, Me.F4Lay, Me.F5Lay, Me.F6Lay, Me.F7Lay, Me.F8Lay, Me.F9Lay, Me.F10Lay, Me.F11Lay, Me.F12Lay, Me.F13Lay, Me.F14Lay, Me.F15Lay, Me.F16Lay, Me.F17Lay, Me.F18Lay, Me.F19Lay, Me.F20Lay, Me.F21Lay, Me.F22Lay, Me.F23Lay, Me.F24Lay, Me.F25Lay, Me.F26Lay, Me.F27Lay, Me.F28Lay, Me.F29Lay, Me.F30Lay, Me.F31Lay, Me.F32Lay, Me.EmptySpaceItem2, Me.F33Lay})
        Me.ChkGroupLay.Location = New System.Drawing.Point(0, 0)
        Me.ChkGroupLay.Name = "ChkGroupLay"
        Me.ChkGroupLay.Size = New System.Drawing.Size(688, 731)
        resources.ApplyResources(Me.ChkGroupLay, "ChkGroupLay")
        '
        'F0Lay
        '
        Me.F0Lay.Control = Me.CheckEdit30
        Me.F0Lay.Location = New System.Drawing.Point(331, 0)
        Me.F0Lay.Name = "F0Lay"
        Me.F0Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F0Lay, "F0Lay")
        Me.F0Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F1Lay
        '
        Me.F1Lay.Control = Me.CheckEdit31
        Me.F1Lay.Location = New System.Drawing.Point(0, 0)
        Me.F1Lay.Name = "F1Lay"
        Me.F1Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F1Lay, "F1Lay")
        Me.F1Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F2Lay
        '
        Me.F2Lay.Control = Me.CheckEdit2
        Me.F2Lay.Location = New System.Drawing.Point(331, 25)
        Me.F2Lay.Name = "F2Lay"
        Me.F2Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F2Lay, "F2Lay")
        Me.F2Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F3Lay
        '
        Me.F3Lay.Control = Me.CheckEdit3
        Me.F3Lay.Location = New System.Drawing.Point(0, 25)
        Me.F3Lay.Name = "F3Lay"
        Me.F3Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F3Lay, "F3Lay")
        Me.F3Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F4Lay
        '
        Me.F4Lay.Control = Me.CheckEdit4
        Me.F4Lay.Location = New System.Drawing.Point(331, 50)
        Me.F4Lay.Name = "F4Lay"
        Me.F4Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F4Lay, "F4Lay")
        Me.F4Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F5Lay
        '
        Me.F5Lay.Control = Me.CheckEdit5
        Me.F5Lay.Location = New System.Drawing.Point(0, 50)
        Me.F5Lay.Name = "F5Lay"
        Me.F5Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F5Lay, "F5Lay")
        Me.F5Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F6Lay
        '
        Me.F6Lay.Control = Me.CheckEdit6
        Me.F6Lay.Location = New System.Drawing.Point(331, 75)
        Me.F6Lay.Name = "F6Lay"
        Me.F6Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F6Lay, "F6Lay")
        Me.F6Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F7Lay
        '
        Me.F7Lay.Control = Me.CheckEdit7
        Me.F7Lay.Location = New System.Drawing.Point(0, 75)
        Me.F7Lay.Name = "F7Lay"
        Me.F7Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F7Lay, "F7Lay")
        Me.F7Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F8Lay
        '
        Me.F8Lay.Control = Me.CheckEdit8
        Me.F8Lay.Location = New System.Drawing.Point(331, 100)
        Me.F8Lay.Name = "F8Lay"
        Me.F8Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F8Lay, "F8Lay")
        Me.F8Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F9Lay
        '
        Me.F9Lay.Control = Me.CheckEdit9
        Me.F9Lay.Location = New System.Drawing.Point(0, 100)
        Me.F9Lay.Name = "F9Lay"
        Me.F9Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F9Lay, "F9Lay")
        Me.F9Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F10Lay
        '
        Me.F10Lay.Control = Me.CheckEdit10
        Me.F10Lay.Location = New System.Drawing.Point(331, 125)
        Me.F10Lay.Name = "F10Lay"
        Me.F10Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F10Lay, "F10Lay")
        Me.F10Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F11Lay
        '
        Me.F11Lay.Control = Me.CheckEdit11
        Me.F11Lay.Location = New System.Drawing.Point(0, 125)
        Me.F11Lay.Name = "F11Lay"
        Me.F11Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F11Lay, "F11Lay")
        Me.F11Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F12Lay
        '
        Me.F12Lay.Control = Me.CheckEdit12
        Me.F12Lay.Location = New System.Drawing.Point(331, 150)
        Me.F12Lay.Name = "F12Lay"
        Me.F12Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F12Lay, "F12Lay")
        Me.F12Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F13Lay
        '
        Me.F13Lay.Control = Me.CheckEdit13
        Me.F13Lay.Location = New System.Drawing.Point(0, 150)
        Me.F13Lay.Name = "F13Lay"
        Me.F13Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F13Lay, "F13Lay")
        Me.F13Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F14Lay
        '
        Me.F14Lay.Control = Me.CheckEdit14
        Me.F14Lay.Location = New System.Drawing.Point(331, 175)
        Me.F14Lay.Name = "F14Lay"
        Me.F14Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F14Lay, "F14Lay")
        Me.F14Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F15Lay
        '
        Me.F15Lay.Control = Me.CheckEdit15
        Me.F15Lay.Location = New System.Drawing.Point(0, 175)
        Me.F15Lay.Name = "F15Lay"
        Me.F15Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F15Lay, "F15Lay")
        Me.F15Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F16Lay
        '
        Me.F16Lay.Control = Me.CheckEdit16
        Me.F16Lay.Location = New System.Drawing.Point(331, 200)
        Me.F16Lay.Name = "F16Lay"
        Me.F16Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F16Lay, "F16Lay")
        Me.F16Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F17Lay
        '
        Me.F17Lay.Control = Me.CheckEdit17
        Me.F17Lay.Location = New System.Drawing.Point(0, 200)
        Me.F17Lay.Name = "F17Lay"
        Me.F17Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F17Lay, "F17Lay")
        Me.F17Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F18Lay
        '
        Me.F18Lay.Control = Me.CheckEdit18
        Me.F18Lay.Location = New System.Drawing.Point(331, 225)
        Me.F18Lay.Name = "F18Lay"
        Me.F18Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F18Lay, "F18Lay")
        Me.F18Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F19Lay
        '
        Me.F19Lay.Control = Me.CheckEdit19
        Me.F19Lay.Location = New System.Drawing.Point(0, 225)
        Me.F19Lay.Name = "F19Lay"
        Me.F19Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F19Lay, "F19Lay")
        Me.F19Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F20Lay
        '
        Me.F20Lay.Control = Me.CheckEdit20
        Me.F20Lay.Location = New System.Drawing.Point(331, 250)
        Me.F20Lay.Name = "F20Lay"
        Me.F20Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F20Lay, "F20Lay")
        Me.F20Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F21Lay
        '
        Me.F21Lay.Control = Me.PrintBarcodeBox
        Me.F21Lay.Location = New System.Drawing.Point(0, 250)
        Me.F21Lay.Name = "F21Lay"
        Me.F21Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F21Lay, "F21Lay")
        Me.F21Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F22Lay
        '
        Me.F22Lay.Control = Me.MultiCurrencyChk
        Me.F22Lay.Location = New System.Drawing.Point(331, 275)
        Me.F22Lay.Name = "F22Lay"
        Me.F22Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F22Lay, "F22Lay")
        Me.F22Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F23Lay
        '
        Me.F23Lay.Control = Me.CheckEdit21
        Me.F23Lay.Location = New System.Drawing.Point(0, 275)
        Me.F23Lay.Name = "F23Lay"
        Me.F23Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F23Lay, "F23Lay")
        Me.F23Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F24Lay
        '
        Me.F24Lay.Control = Me.CheckEdit22
        Me.F24Lay.Location = New System.Drawing.Point(331, 300)
        Me.F24Lay.Name = "F24Lay"
        Me.F24Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F24Lay, "F24Lay")
        Me.F24Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F25Lay
        '
        Me.F25Lay.Control = Me.CheckEdit23
        Me.F25Lay.Location = New System.Drawing.Point(0, 300)
        Me.F25Lay.Name = "F25Lay"
        Me.F25Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F25Lay, "F25Lay")
        Me.F25Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F26Lay
        '
        Me.F26Lay.Control = Me.CheckEdit24
        Me.F26Lay.Location = New System.Drawing.Point(331, 325)
        Me.F26Lay.Name = "F26Lay"
        Me.F26Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F26Lay, "F26Lay")
        Me.F26Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F27Lay
        '
        Me.F27Lay.Control = Me.CheckEdit25
        Me.F27Lay.Location = New System.Drawing.Point(0, 325)
        Me.F27Lay.Name = "F27Lay"
        Me.F27Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F27Lay, "F27Lay")
        Me.F27Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F28Lay
        '
        Me.F28Lay.Control = Me.CheckEdit26
        Me.F28Lay.Location = New System.Drawing.Point(331, 350)
        Me.F28Lay.Name = "F28Lay"
        Me.F28Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F28Lay, "F28Lay")
        Me.F28Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F29Lay
        '
        Me.F29Lay.Control = Me.CheckEdit27
        Me.F29Lay.Location = New System.Drawing.Point(0, 350)
        Me.F29Lay.Name = "F29Lay"
        Me.F29Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F29Lay, "F29Lay")
        Me.F29Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F30Lay
        '
        Me.F30Lay.Control = Me.CheckEdit28
        Me.F30Lay.Location = New System.Drawing.Point(331, 375)
        Me.F30Lay.Name = "F30Lay"
        Me.F30Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F30Lay, "F30Lay")
        Me.F30Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F31Lay
        '
        Me.F31Lay.Control = Me.CheckEdit29
        Me.F31Lay.Location = New System.Drawing.Point(0, 375)
        Me.F31Lay.Name = "F31Lay"
        Me.F31Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F31Lay, "F31Lay")
        Me.F31Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'F32Lay
        '
        Me.F32Lay.Control = Me.CheckEdit1
        Me.F32Lay.Location = New System.Drawing.Point(331, 400)
        Me.F32Lay.Name = "F32Lay"
        Me.F32Lay.Size = New System.Drawing.Size(333, 25)
        resources.ApplyResources(Me.F32Lay, "F32Lay")
        Me.F32Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 425)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(664, 258)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'F33Lay
        '
        Me.F33Lay.Control = Me.CheckEdit32
        Me.F33Lay.Location = New System.Drawing.Point(0, 400)
        Me.F33Lay.Name = "F33Lay"
        Me.F33Lay.Size = New System.Drawing.Size(331, 25)
        resources.ApplyResources(Me.F33Lay, "F33Lay")
        Me.F33Lay.TextSize = New System.Drawing.Size(77, 16)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem6, Me.LayoutControlItem14})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(703, 297)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(453, 127)
        resources.ApplyResources(Me.LayoutControlGroup4, "LayoutControlGroup4")
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.userNameBox
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(429, 48)
        resources.ApplyResources(Me.LayoutControlItem3, "LayoutControlItem3")
        Me.LayoutControlItem3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem3.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(354, 17)
        Me.LayoutControlItem3.TextToControlDistance = 5
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.SoftwareActivateBTN
        Me.LayoutControlItem6.Location = New System.Drawing.Point(203, 48)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(226, 31)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.DeActiveSoftwareLockBtn
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(203, 31)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        '
        'ShowLockInfoForm
        '
        Me.Appearance.Options.UseFont = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MainPNL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ShowLockInfoForm"
        Me.ShowIcon = False
        Me.MainPNL.ResumeLayout(False)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.userNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit32.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit31.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit30.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetworkUserCountBOX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HIDBOX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ValidDateLBL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DeActiveLBL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NetWorkStatusLBL.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OwnerNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceDateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InvoiceNoBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LockCommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpecialIDBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit27.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit28.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit26.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit25.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrintBarcodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MultiCurrencyChk.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitterItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChkGroupLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F0Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F1Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F2Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F3Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F4Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F5Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F6Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F7Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F8Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F9Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F10Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F11Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F12Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F13Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F14Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F15Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F16Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F17Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F18Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F19Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F20Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F21Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F22Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F23Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F24Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F25Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F26Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F27Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F28Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F29Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F30Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F31Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F32Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.F33Lay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
