<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoginForm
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoginForm))
        Me.PassWordBox = New DevExpress.XtraEditors.TextEdit()
        Me.UsersCmb = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CatalogNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.ServerNameBox = New DevExpress.XtraEditors.ButtonEdit()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.OKBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.DateBox = New PelvaVel.DateBoxPro()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.FormAssistant1 = New DevExpress.XtraBars.FormAssistant()
        Me.DefaultLookAndFeel1 = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.DBVersionLBL = New DevExpress.XtraEditors.LabelControl()
        Me.LanguageComboBox = New DevExpress.XtraEditors.ImageComboBoxEdit()
        CType(Me.PassWordBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UsersCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CatalogNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ServerNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LanguageComboBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PassWordBox
        '
        Me.PassWordBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.PassWordBox, "PassWordBox")
        Me.PassWordBox.Name = "PassWordBox"
        Me.PassWordBox.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'UsersCmb
        '
        Me.UsersCmb.EnterMoveNextControl = True
        resources.ApplyResources(Me.UsersCmb, "UsersCmb")
        Me.UsersCmb.Name = "UsersCmb"
        Me.UsersCmb.Properties.Appearance.Options.UseTextOptions = True
        Me.UsersCmb.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.UsersCmb.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.UsersCmb.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.UsersCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("UsersCmb.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.UsersCmb.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'CatalogNameBox
        '
        resources.ApplyResources(Me.CatalogNameBox, "CatalogNameBox")
        Me.CatalogNameBox.EnterMoveNextControl = True
        Me.CatalogNameBox.Name = "CatalogNameBox"
        Me.CatalogNameBox.Properties.Appearance.BackColor = CType(resources.GetObject("CatalogNameBox.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.CatalogNameBox.Properties.Appearance.Options.UseBackColor = True
        Me.CatalogNameBox.Properties.Appearance.Options.UseTextOptions = True
        Me.CatalogNameBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CatalogNameBox.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.CatalogNameBox.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.CatalogNameBox.Properties.ReadOnly = True
        Me.CatalogNameBox.TabStop = False
        '
        'ServerNameBox
        '
        resources.ApplyResources(Me.ServerNameBox, "ServerNameBox")
        Me.ServerNameBox.Name = "ServerNameBox"
        Me.ServerNameBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = CType(resources.GetObject("CancelBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.CancelBtn.Name = "CancelBtn"
        '
        'OKBTN
        '
        resources.ApplyResources(Me.OKBTN, "OKBTN")
        Me.OKBTN.ImageOptions.Image = CType(resources.GetObject("OKBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.OKBTN.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.OKBTN.Name = "OKBTN"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = My.Resources.Resources._new
        resources.ApplyResources(Me.PictureEdit1, "PictureEdit1")
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.AllowDisposeImage = True
        Me.PictureEdit1.Properties.AllowFocused = False
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        '
        'DateBox
        '
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.ShamsiDate
        Me.DateBox.Editable = False
        Me.DateBox.EditValue = "1390/02/08"
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.MiladiDate = New Date(2011, 4, 28, 0, 0, 0, 0)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ShamsiDate = "1390/02/08"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'DefaultLookAndFeel1
        '
        Me.DefaultLookAndFeel1.LookAndFeel.SkinName = "Office 2013"
        '
        'LabelControl1
        '
        resources.ApplyResources(Me.LabelControl1, "LabelControl1")
        Me.LabelControl1.Name = "LabelControl1"
        '
        'LabelControl2
        '
        resources.ApplyResources(Me.LabelControl2, "LabelControl2")
        Me.LabelControl2.Name = "LabelControl2"
        '
        'LabelControl3
        '
        resources.ApplyResources(Me.LabelControl3, "LabelControl3")
        Me.LabelControl3.Name = "LabelControl3"
        '
        'LabelControl4
        '
        resources.ApplyResources(Me.LabelControl4, "LabelControl4")
        Me.LabelControl4.Name = "LabelControl4"
        '
        'LabelControl5
        '
        resources.ApplyResources(Me.LabelControl5, "LabelControl5")
        Me.LabelControl5.Name = "LabelControl5"
        '
        'LabelControl6
        '
        resources.ApplyResources(Me.LabelControl6, "LabelControl6")
        Me.LabelControl6.Name = "LabelControl6"
        '
        'DBVersionLBL
        '
        resources.ApplyResources(Me.DBVersionLBL, "DBVersionLBL")
        Me.DBVersionLBL.Name = "DBVersionLBL"
        '
        'LanguageComboBox
        '
        resources.ApplyResources(Me.LanguageComboBox, "LanguageComboBox")
        Me.LanguageComboBox.Name = "LanguageComboBox"
        Me.LanguageComboBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("LanguageComboBox.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        '
        'LoginForm
        '
        Me.Appearance.BackColor = CType(resources.GetObject("LoginForm.Appearance.BackColor"), System.Drawing.Color)
        Me.Appearance.Image = My.Resources.Resources._new
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseBorderColor = True
        Me.Appearance.Options.UseFont = True
        Me.Appearance.Options.UseForeColor = True
        Me.Appearance.Options.UseImage = True
        Me.Appearance.Options.UseTextOptions = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.DBVersionLBL)
        Me.Controls.Add(Me.LabelControl6)
        Me.Controls.Add(Me.LabelControl5)
        Me.Controls.Add(Me.LabelControl4)
        Me.Controls.Add(Me.LabelControl3)
        Me.Controls.Add(Me.LabelControl2)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.OKBTN)
        Me.Controls.Add(Me.ServerNameBox)
        Me.Controls.Add(Me.DateBox)
        Me.Controls.Add(Me.CatalogNameBox)
        Me.Controls.Add(Me.UsersCmb)
        Me.Controls.Add(Me.PassWordBox)
        Me.Controls.Add(Me.LanguageComboBox)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LoginForm"
        Me.TopMost = True
        CType(Me.PassWordBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UsersCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CatalogNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ServerNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LanguageComboBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PassWordBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents UsersCmb As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CatalogNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateBox As PelvaVel.DateBoxPro
    Friend WithEvents ServerNameBox As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OKBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents FormAssistant1 As DevExpress.XtraBars.FormAssistant
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents DBVersionLBL As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LanguageComboBox As DevExpress.XtraEditors.ImageComboBoxEdit
End Class
