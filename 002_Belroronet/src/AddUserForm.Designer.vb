<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddUserForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddUserForm))
        Me.GroupsCMB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.UserNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.AddBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ConfirmPassWordBox = New DevExpress.XtraEditors.TextEdit()
        Me.NewPassWordBox = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.UserPanel = New System.Windows.Forms.Panel()
        Me.DisableChk = New System.Windows.Forms.CheckBox()
        Me.SecureLevelBox = New SecureLevelComboBox()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        CType(Me.GroupsCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UserNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConfirmPassWordBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NewPassWordBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UserPanel.SuspendLayout()
        CType(Me.SecureLevelBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupsCMB
        '
        resources.ApplyResources(Me.GroupsCMB, "GroupsCMB")
        Me.GroupsCMB.EnterMoveNextControl = True
        Me.GroupsCMB.Name = "GroupsCMB"
        Me.GroupsCMB.Properties.AccessibleDescription = resources.GetString("GroupsCMB.Properties.AccessibleDescription")
        Me.GroupsCMB.Properties.AccessibleName = resources.GetString("GroupsCMB.Properties.AccessibleName")
        Me.GroupsCMB.Properties.AutoHeight = CType(resources.GetObject("GroupsCMB.Properties.AutoHeight"), Boolean)
        Me.GroupsCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GroupsCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GroupsCMB.Properties.NullValuePrompt = resources.GetString("GroupsCMB.Properties.NullValuePrompt")
        Me.GroupsCMB.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("GroupsCMB.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.GroupsCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'UserNameBox
        '
        resources.ApplyResources(Me.UserNameBox, "UserNameBox")
        Me.UserNameBox.EnterMoveNextControl = True
        Me.UserNameBox.Name = "UserNameBox"
        Me.UserNameBox.Properties.AccessibleDescription = resources.GetString("UserNameBox.Properties.AccessibleDescription")
        Me.UserNameBox.Properties.AccessibleName = resources.GetString("UserNameBox.Properties.AccessibleName")
        Me.UserNameBox.Properties.AutoHeight = CType(resources.GetObject("UserNameBox.Properties.AutoHeight"), Boolean)
        Me.UserNameBox.Properties.Mask.AutoComplete = CType(resources.GetObject("UserNameBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.UserNameBox.Properties.Mask.BeepOnError = CType(resources.GetObject("UserNameBox.Properties.Mask.BeepOnError"), Boolean)
        Me.UserNameBox.Properties.Mask.EditMask = resources.GetString("UserNameBox.Properties.Mask.EditMask")
        Me.UserNameBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("UserNameBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.UserNameBox.Properties.Mask.MaskType = CType(resources.GetObject("UserNameBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.UserNameBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("UserNameBox.Properties.Mask.PlaceHolder"), Char)
        Me.UserNameBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("UserNameBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.UserNameBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("UserNameBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.UserNameBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("UserNameBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.UserNameBox.Properties.NullValuePrompt = resources.GetString("UserNameBox.Properties.NullValuePrompt")
        Me.UserNameBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("UserNameBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'AddBtn
        '
        resources.ApplyResources(Me.AddBtn, "AddBtn")
        Me.AddBtn.ImageOptions.Image = My.Resources.Resources.save_share
        Me.AddBtn.ImageOptions.ImageIndex = CType(resources.GetObject("AddBtn.ImageOptions.ImageIndex"), Integer)
        Me.AddBtn.ImageOptions.SvgImage = CType(resources.GetObject("AddBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.AddBtn.Name = "AddBtn"
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = My.Resources.Resources._exit
        Me.CancelBtn.ImageOptions.ImageIndex = CType(resources.GetObject("CancelBtn.ImageOptions.ImageIndex"), Integer)
        Me.CancelBtn.ImageOptions.SvgImage = CType(resources.GetObject("CancelBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.CancelBtn.Name = "CancelBtn"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = My.Resources.Resources.user
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'ConfirmPassWordBox
        '
        resources.ApplyResources(Me.ConfirmPassWordBox, "ConfirmPassWordBox")
        Me.ConfirmPassWordBox.EnterMoveNextControl = True
        Me.ConfirmPassWordBox.Name = "ConfirmPassWordBox"
        Me.ConfirmPassWordBox.Properties.AccessibleDescription = resources.GetString("ConfirmPassWordBox.Properties.AccessibleDescription")
        Me.ConfirmPassWordBox.Properties.AccessibleName = resources.GetString("ConfirmPassWordBox.Properties.AccessibleName")
        Me.ConfirmPassWordBox.Properties.AutoHeight = CType(resources.GetObject("ConfirmPassWordBox.Properties.AutoHeight"), Boolean)
        Me.ConfirmPassWordBox.Properties.Mask.AutoComplete = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.ConfirmPassWordBox.Properties.Mask.BeepOnError = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.BeepOnError"), Boolean)
        Me.ConfirmPassWordBox.Properties.Mask.EditMask = resources.GetString("ConfirmPassWordBox.Properties.Mask.EditMask")
        Me.ConfirmPassWordBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.ConfirmPassWordBox.Properties.Mask.MaskType = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.ConfirmPassWordBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.PlaceHolder"), Char)
        Me.ConfirmPassWordBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.ConfirmPassWordBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.ConfirmPassWordBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("ConfirmPassWordBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.ConfirmPassWordBox.Properties.NullValuePrompt = resources.GetString("ConfirmPassWordBox.Properties.NullValuePrompt")
        Me.ConfirmPassWordBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("ConfirmPassWordBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.ConfirmPassWordBox.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'NewPassWordBox
        '
        resources.ApplyResources(Me.NewPassWordBox, "NewPassWordBox")
        Me.NewPassWordBox.EnterMoveNextControl = True
        Me.NewPassWordBox.Name = "NewPassWordBox"
        Me.NewPassWordBox.Properties.AccessibleDescription = resources.GetString("NewPassWordBox.Properties.AccessibleDescription")
        Me.NewPassWordBox.Properties.AccessibleName = resources.GetString("NewPassWordBox.Properties.AccessibleName")
        Me.NewPassWordBox.Properties.AutoHeight = CType(resources.GetObject("NewPassWordBox.Properties.AutoHeight"), Boolean)
        Me.NewPassWordBox.Properties.Mask.AutoComplete = CType(resources.GetObject("NewPassWordBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.NewPassWordBox.Properties.Mask.BeepOnError = CType(resources.GetObject("NewPassWordBox.Properties.Mask.BeepOnError"), Boolean)
        Me.NewPassWordBox.Properties.Mask.EditMask = resources.GetString("NewPassWordBox.Properties.Mask.EditMask")
        Me.NewPassWordBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("NewPassWordBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.NewPassWordBox.Properties.Mask.MaskType = CType(resources.GetObject("NewPassWordBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NewPassWordBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("NewPassWordBox.Properties.Mask.PlaceHolder"), Char)
        Me.NewPassWordBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("NewPassWordBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.NewPassWordBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("NewPassWordBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.NewPassWordBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("NewPassWordBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.NewPassWordBox.Properties.NullValuePrompt = resources.GetString("NewPassWordBox.Properties.NullValuePrompt")
        Me.NewPassWordBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("NewPassWordBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.NewPassWordBox.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'UserPanel
        '
        resources.ApplyResources(Me.UserPanel, "UserPanel")
        Me.UserPanel.Controls.Add(Me.DisableChk)
        Me.UserPanel.Controls.Add(Me.PictureBox1)
        Me.UserPanel.Controls.Add(Me.Label2)
        Me.UserPanel.Controls.Add(Me.Label1)
        Me.UserPanel.Controls.Add(Me.UserNameBox)
        Me.UserPanel.Controls.Add(Me.Label3)
        Me.UserPanel.Controls.Add(Me.GroupsCMB)
        Me.UserPanel.Controls.Add(Me.SecureLevelBox)
        Me.UserPanel.Name = "UserPanel"
        '
        'DisableChk
        '
        resources.ApplyResources(Me.DisableChk, "DisableChk")
        Me.DisableChk.Name = "DisableChk"
        Me.DisableChk.UseVisualStyleBackColor = True
        '
        'SecureLevelBox
        '
        resources.ApplyResources(Me.SecureLevelBox, "SecureLevelBox")
        Me.SecureLevelBox.EnterMoveNextControl = True
        Me.SecureLevelBox.Name = "SecureLevelBox"
        Me.SecureLevelBox.Properties.AccessibleDescription = resources.GetString("SecureLevelBox.Properties.AccessibleDescription")
        Me.SecureLevelBox.Properties.AccessibleName = resources.GetString("SecureLevelBox.Properties.AccessibleName")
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
        Me.SecureLevelBox.Properties.NullValuePrompt = resources.GetString("SecureLevelBox.Properties.NullValuePrompt")
        Me.SecureLevelBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("SecureLevelBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.SecureLevelBox.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.SecureLevelBox.Value = 0
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'AddUserForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Appearance.FontSizeDelta = CType(resources.GetObject("AddUserForm.Appearance.FontSizeDelta"), Integer)
        Me.Appearance.FontStyleDelta = CType(resources.GetObject("AddUserForm.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.Appearance.GradientMode = CType(resources.GetObject("AddUserForm.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.Appearance.Image = CType(resources.GetObject("AddUserForm.Appearance.Image"), System.Drawing.Image)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBtn
        Me.Controls.Add(Me.UserPanel)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.ConfirmPassWordBox)
        Me.Controls.Add(Me.NewPassWordBox)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.AddBtn)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddUserForm"
        CType(Me.GroupsCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UserNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConfirmPassWordBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NewPassWordBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UserPanel.ResumeLayout(False)
        Me.UserPanel.PerformLayout()
        CType(Me.SecureLevelBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupsCMB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents UserNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AddBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SecureLevelBox As SecureLevelComboBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ConfirmPassWordBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents NewPassWordBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents UserPanel As System.Windows.Forms.Panel
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents DisableChk As System.Windows.Forms.CheckBox
End Class
