Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AddLeadAccountFrm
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
        Dim ConditionValidationRule1 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        Dim ConditionValidationRule2 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        Dim ConditionValidationRule3 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.cmbDefaultTafsilAccount = New DevExpress.XtraEditors.LookUpEdit()
        Me.cmbTafsilGroup = New DevExpress.XtraEditors.LookUpEdit()
        Me.cmbLeadAccount = New DevExpress.XtraEditors.LookUpEdit()
        Me.cmbAccountType = New DevExpress.XtraEditors.LookUpEdit()
        Me.chkIsActive = New DevExpress.XtraEditors.CheckEdit()
        Me.chkHasTafsil = New DevExpress.XtraEditors.CheckEdit()
        Me.cmbSecurLevel = New Belroro.net.SecureLevelComboBox()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.txtTitle = New DevExpress.XtraEditors.TextEdit()
        Me.txtCode = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayTitle = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayIsTafsil = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayIsActive = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layTafsilGroup = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayAccountType = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayAccountGroup = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayDefaultTafsilAccount = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LeadAccValidate = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.cmbDefaultTafsilAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTafsilGroup.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbLeadAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAccountType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHasTafsil.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbSecurLevel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayIsTafsil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayIsActive, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layTafsilGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayAccountType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayAccountGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayDefaultTafsilAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LeadAccValidate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.cmbDefaultTafsilAccount)
        Me.MainLayout.Controls.Add(Me.cmbTafsilGroup)
        Me.MainLayout.Controls.Add(Me.cmbLeadAccount)
        Me.MainLayout.Controls.Add(Me.cmbAccountType)
        Me.MainLayout.Controls.Add(Me.chkIsActive)
        Me.MainLayout.Controls.Add(Me.chkHasTafsil)
        Me.MainLayout.Controls.Add(Me.cmbSecurLevel)
        Me.MainLayout.Controls.Add(Me.btnCancel)
        Me.MainLayout.Controls.Add(Me.btnSave)
        Me.MainLayout.Controls.Add(Me.txtTitle)
        Me.MainLayout.Controls.Add(Me.txtCode)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(452, 336)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'cmbDefaultTafsilAccount
        '
        Me.cmbDefaultTafsilAccount.Location = New System.Drawing.Point(12, 193)
        Me.cmbDefaultTafsilAccount.Name = "cmbDefaultTafsilAccount"
        Me.cmbDefaultTafsilAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbDefaultTafsilAccount.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AccountSysCode", "کد"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "عنوان")})
        Me.cmbDefaultTafsilAccount.Properties.DisplayMember = "Title"
        Me.cmbDefaultTafsilAccount.Properties.NullText = "حساب پیش فرض تفصیل را تعیین کنید"
        Me.cmbDefaultTafsilAccount.Properties.ValueMember = "AccountSysCode"
        Me.cmbDefaultTafsilAccount.Size = New System.Drawing.Size(282, 22)
        Me.cmbDefaultTafsilAccount.StyleController = Me.MainLayout
        Me.cmbDefaultTafsilAccount.TabIndex = 17
        '
        'cmbTafsilGroup
        '
        Me.cmbTafsilGroup.Location = New System.Drawing.Point(12, 167)
        Me.cmbTafsilGroup.Name = "cmbTafsilGroup"
        Me.cmbTafsilGroup.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbTafsilGroup.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("AccountSysCode0", "کد"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "عنوان")})
        Me.cmbTafsilGroup.Properties.DisplayMember = "Title"
        Me.cmbTafsilGroup.Properties.NullText = "گروه تفصیل را تعیین کنید"
        Me.cmbTafsilGroup.Properties.ShowFooter = False
        Me.cmbTafsilGroup.Properties.ValueMember = "AccountSysCode0"
        Me.cmbTafsilGroup.Size = New System.Drawing.Size(282, 22)
        Me.cmbTafsilGroup.StyleController = Me.MainLayout
        Me.cmbTafsilGroup.TabIndex = 16
        '
        'cmbLeadAccount
        '
        Me.cmbLeadAccount.Location = New System.Drawing.Point(12, 38)
        Me.cmbLeadAccount.Name = "cmbLeadAccount"
        Me.cmbLeadAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLeadAccount.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "Name1", 20, DevExpress.Utils.FormatType.None, "", False, DevExpress.Utils.HorzAlignment.Default, DevExpress.Data.ColumnSortOrder.Ascending, DevExpress.Utils.DefaultBoolean.[Default]), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "Name2"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Code", "Name3")})
        Me.cmbLeadAccount.Properties.DisplayMember = "Title"
        Me.cmbLeadAccount.Properties.NullText = "گروه را تعین کنید"
        Me.cmbLeadAccount.Properties.ShowFooter = False
        Me.cmbLeadAccount.Properties.ShowHeader = False
        Me.cmbLeadAccount.Properties.ValueMember = "ID"
        Me.cmbLeadAccount.Size = New System.Drawing.Size(282, 22)
        Me.cmbLeadAccount.StyleController = Me.MainLayout
        Me.cmbLeadAccount.TabIndex = 15
        ConditionValidationRule1.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule1.ErrorText = "گروه حساب  مشخص نشده است"
        Me.LeadAccValidate.SetValidationRule(Me.cmbLeadAccount, ConditionValidationRule1)
        '
        'cmbAccountType
        '
        Me.cmbAccountType.Location = New System.Drawing.Point(12, 12)
        Me.cmbAccountType.Name = "cmbAccountType"
        Me.cmbAccountType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbAccountType.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "کد"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "عنوان")})
        Me.cmbAccountType.Properties.DisplayMember = "Title"
        Me.cmbAccountType.Properties.NullText = "نوع حساب را تعیین کنید"
        Me.cmbAccountType.Properties.ShowFooter = False
        Me.cmbAccountType.Properties.ValueMember = "ID"
        Me.cmbAccountType.Size = New System.Drawing.Size(282, 22)
        Me.cmbAccountType.StyleController = Me.MainLayout
        Me.cmbAccountType.TabIndex = 14
        ConditionValidationRule2.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule2.ErrorText = "نوع حساب را مشخص کنید"
        Me.LeadAccValidate.SetValidationRule(Me.cmbAccountType, ConditionValidationRule2)
        '
        'chkIsActive
        '
        Me.chkIsActive.Location = New System.Drawing.Point(12, 142)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Properties.Caption = "فعال"
        Me.chkIsActive.Size = New System.Drawing.Size(212, 21)
        Me.chkIsActive.StyleController = Me.MainLayout
        Me.chkIsActive.TabIndex = 11
        '
        'chkHasTafsil
        '
        Me.chkHasTafsil.Location = New System.Drawing.Point(228, 142)
        Me.chkHasTafsil.Name = "chkHasTafsil"
        Me.chkHasTafsil.Properties.Caption = "تفصیل پذیر"
        Me.chkHasTafsil.Size = New System.Drawing.Size(212, 21)
        Me.chkHasTafsil.StyleController = Me.MainLayout
        Me.chkHasTafsil.TabIndex = 10
        '
        'cmbSecurLevel
        '
        Me.cmbSecurLevel.Location = New System.Drawing.Point(12, 116)
        Me.cmbSecurLevel.Name = "cmbSecurLevel"
        Me.cmbSecurLevel.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.cmbSecurLevel.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.cmbSecurLevel.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.cmbSecurLevel.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.cmbSecurLevel.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.cmbSecurLevel.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.cmbSecurLevel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSecurLevel.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbSecurLevel.Size = New System.Drawing.Size(282, 22)
        Me.cmbSecurLevel.StyleController = Me.MainLayout
        Me.cmbSecurLevel.TabIndex = 9
        Me.cmbSecurLevel.Value = 0
        '
        'btnCancel
        '
        Me.btnCancel.ImageOptions.Image = My.Resources.Resources._exit
        Me.btnCancel.Location = New System.Drawing.Point(12, 288)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(212, 36)
        Me.btnCancel.StyleController = Me.MainLayout
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "انصراف"
        '
        'btnSave
        '
        Me.btnSave.ImageOptions.Image = My.Resources.Resources.save_share
        Me.btnSave.Location = New System.Drawing.Point(228, 288)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(212, 36)
        Me.btnSave.StyleController = Me.MainLayout
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "ذخیره"
        '
        'txtTitle
        '
        Me.txtTitle.Location = New System.Drawing.Point(12, 64)
        Me.txtTitle.Name = "txtTitle"
        Me.txtTitle.Size = New System.Drawing.Size(282, 22)
        Me.txtTitle.StyleController = Me.MainLayout
        Me.txtTitle.TabIndex = 5
        ConditionValidationRule3.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule3.ErrorText = "عنوان حساب وارد نشده است"
        Me.LeadAccValidate.SetValidationRule(Me.txtTitle, ConditionValidationRule3)
        '
        'txtCode
        '
        Me.txtCode.Location = New System.Drawing.Point(12, 90)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Size = New System.Drawing.Size(282, 22)
        Me.txtCode.StyleController = Me.MainLayout
        Me.txtCode.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.LayTitle, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem6, Me.LayIsTafsil, Me.LayIsActive, Me.LayCode, Me.layTafsilGroup, Me.LayAccountType, Me.LayAccountGroup, Me.LayDefaultTafsilAccount})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(452, 336)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 207)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(432, 69)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayTitle
        '
        Me.LayTitle.Control = Me.txtTitle
        Me.LayTitle.Location = New System.Drawing.Point(0, 52)
        Me.LayTitle.Name = "LayTitle"
        Me.LayTitle.Size = New System.Drawing.Size(432, 26)
        Me.LayTitle.Text = "عنوان حساب"
        Me.LayTitle.TextSize = New System.Drawing.Size(143, 17)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.btnSave
        Me.LayoutControlItem3.Location = New System.Drawing.Point(216, 276)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(216, 40)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnCancel
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 276)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(216, 40)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.cmbSecurLevel
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 104)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(432, 26)
        Me.LayoutControlItem6.Text = "سطح دسترسی"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(143, 17)
        '
        'LayIsTafsil
        '
        Me.LayIsTafsil.Control = Me.chkHasTafsil
        Me.LayIsTafsil.Location = New System.Drawing.Point(216, 130)
        Me.LayIsTafsil.Name = "LayIsTafsil"
        Me.LayIsTafsil.Size = New System.Drawing.Size(216, 25)
        Me.LayIsTafsil.TextSize = New System.Drawing.Size(0, 0)
        Me.LayIsTafsil.TextVisible = False
        '
        'LayIsActive
        '
        Me.LayIsActive.Control = Me.chkIsActive
        Me.LayIsActive.Location = New System.Drawing.Point(0, 130)
        Me.LayIsActive.Name = "LayIsActive"
        Me.LayIsActive.Size = New System.Drawing.Size(216, 25)
        Me.LayIsActive.TextSize = New System.Drawing.Size(0, 0)
        Me.LayIsActive.TextVisible = False
        '
        'LayCode
        '
        Me.LayCode.Control = Me.txtCode
        Me.LayCode.Location = New System.Drawing.Point(0, 78)
        Me.LayCode.Name = "LayCode"
        Me.LayCode.Size = New System.Drawing.Size(432, 26)
        Me.LayCode.Text = "کد"
        Me.LayCode.TextSize = New System.Drawing.Size(143, 17)
        '
        'layTafsilGroup
        '
        Me.layTafsilGroup.Control = Me.cmbTafsilGroup
        Me.layTafsilGroup.Location = New System.Drawing.Point(0, 155)
        Me.layTafsilGroup.Name = "layTafsilGroup"
        Me.layTafsilGroup.Size = New System.Drawing.Size(432, 26)
        Me.layTafsilGroup.Text = "گروه تفصیل"
        Me.layTafsilGroup.TextSize = New System.Drawing.Size(143, 17)
        '
        'LayAccountType
        '
        Me.LayAccountType.Control = Me.cmbAccountType
        Me.LayAccountType.Location = New System.Drawing.Point(0, 0)
        Me.LayAccountType.Name = "LayAccountType"
        Me.LayAccountType.Size = New System.Drawing.Size(432, 26)
        Me.LayAccountType.Text = "نوع حساب"
        Me.LayAccountType.TextSize = New System.Drawing.Size(143, 17)
        '
        'LayAccountGroup
        '
        Me.LayAccountGroup.Control = Me.cmbLeadAccount
        Me.LayAccountGroup.Location = New System.Drawing.Point(0, 26)
        Me.LayAccountGroup.Name = "LayAccountGroup"
        Me.LayAccountGroup.Size = New System.Drawing.Size(432, 26)
        Me.LayAccountGroup.Text = "گروه"
        Me.LayAccountGroup.TextSize = New System.Drawing.Size(143, 17)
        '
        'LayDefaultTafsilAccount
        '
        Me.LayDefaultTafsilAccount.Control = Me.cmbDefaultTafsilAccount
        Me.LayDefaultTafsilAccount.Location = New System.Drawing.Point(0, 181)
        Me.LayDefaultTafsilAccount.Name = "LayDefaultTafsilAccount"
        Me.LayDefaultTafsilAccount.Size = New System.Drawing.Size(432, 26)
        Me.LayDefaultTafsilAccount.Text = "حساب پیش فرض تفصیل"
        Me.LayDefaultTafsilAccount.TextSize = New System.Drawing.Size(143, 17)
        '
        'AddLeadAccountFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(452, 336)
        Me.Controls.Add(Me.MainLayout)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddLeadAccountFrm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تعریف حساب جدید"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.cmbDefaultTafsilAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTafsilGroup.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbLeadAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAccountType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHasTafsil.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbSecurLevel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTitle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayIsTafsil, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayIsActive, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layTafsilGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayAccountType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayAccountGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayDefaultTafsilAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LeadAccValidate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayout As LayoutControl
    Friend WithEvents LayoutControlGroup1 As LayoutControlGroup
    Friend WithEvents btnCancel As SimpleButton
    Friend WithEvents btnSave As SimpleButton
    Friend WithEvents txtTitle As TextEdit
    Friend WithEvents txtCode As TextEdit
    Friend WithEvents LayCode As LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As EmptySpaceItem
    Friend WithEvents LayTitle As LayoutControlItem
    Friend WithEvents LayoutControlItem3 As LayoutControlItem
    Friend WithEvents LayoutControlItem4 As LayoutControlItem
    Friend WithEvents chkIsActive As CheckEdit
    Friend WithEvents chkHasTafsil As CheckEdit
    Friend WithEvents cmbSecurLevel As SecureLevelComboBox
    Friend WithEvents LayoutControlItem6 As LayoutControlItem
    Friend WithEvents LayIsTafsil As LayoutControlItem
    Friend WithEvents LayIsActive As LayoutControlItem
    Friend WithEvents cmbTafsilGroup As LookUpEdit
    Friend WithEvents cmbLeadAccount As LookUpEdit
    Friend WithEvents cmbAccountType As LookUpEdit
    Friend WithEvents LayAccountType As LayoutControlItem
    Friend WithEvents LayAccountGroup As LayoutControlItem
    Friend WithEvents layTafsilGroup As LayoutControlItem
    Friend WithEvents LeadAccValidate As DXErrorProvider.DXValidationProvider
    Friend WithEvents cmbDefaultTafsilAccount As LookUpEdit
    Friend WithEvents LayDefaultTafsilAccount As LayoutControlItem
End Class
