<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LayoutBackupRestoreForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LayoutBackupRestoreForm))
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.ControlsPanel = New DevExpress.XtraEditors.PanelControl()
        Me.NameBox = New DevExpress.XtraEditors.TextEdit()
        Me.PathBox = New DevExpress.XtraEditors.ButtonEdit()
        Me.ReturnBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.BackupRestoreBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        CType(Me.ControlsPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ControlsPanel.SuspendLayout()
        CType(Me.NameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PathBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ControlsPanel
        '
        resources.ApplyResources(Me.ControlsPanel, "ControlsPanel")
        Me.ControlsPanel.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.ControlsPanel.Controls.Add(Me.NameBox)
        Me.ControlsPanel.Controls.Add(Me.PathBox)
        Me.ControlsPanel.Controls.Add(Me.ReturnBtn)
        Me.ControlsPanel.Controls.Add(Me.BackupRestoreBtn)
        Me.ControlsPanel.Controls.Add(Me.Label1)
        Me.ControlsPanel.Controls.Add(Me.Label2)
        Me.ControlsPanel.Name = "ControlsPanel"
        '
        'NameBox
        '
        resources.ApplyResources(Me.NameBox, "NameBox")
        Me.NameBox.EnterMoveNextControl = True
        Me.NameBox.Name = "NameBox"
        Me.NameBox.Properties.AccessibleDescription = resources.GetString("NameBox.Properties.AccessibleDescription")
        Me.NameBox.Properties.AccessibleName = resources.GetString("NameBox.Properties.AccessibleName")
        Me.NameBox.Properties.AutoHeight = CType(resources.GetObject("NameBox.Properties.AutoHeight"), Boolean)
        Me.NameBox.Properties.Mask.AutoComplete = CType(resources.GetObject("NameBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.NameBox.Properties.Mask.BeepOnError = CType(resources.GetObject("NameBox.Properties.Mask.BeepOnError"), Boolean)
        Me.NameBox.Properties.Mask.EditMask = resources.GetString("NameBox.Properties.Mask.EditMask")
        Me.NameBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("NameBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.NameBox.Properties.Mask.MaskType = CType(resources.GetObject("NameBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.NameBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("NameBox.Properties.Mask.PlaceHolder"), Char)
        Me.NameBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("NameBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.NameBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("NameBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.NameBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("NameBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.NameBox.Properties.NullValuePrompt = resources.GetString("NameBox.Properties.NullValuePrompt")
        Me.NameBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("NameBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'PathBox
        '
        resources.ApplyResources(Me.PathBox, "PathBox")
        Me.PathBox.EnterMoveNextControl = True
        Me.PathBox.Name = "PathBox"
        Me.PathBox.Properties.AccessibleDescription = resources.GetString("PathBox.Properties.AccessibleDescription")
        Me.PathBox.Properties.AccessibleName = resources.GetString("PathBox.Properties.AccessibleName")
        Me.PathBox.Properties.AutoHeight = CType(resources.GetObject("PathBox.Properties.AutoHeight"), Boolean)
        EditorButtonImageOptions2.EnableTransparency = False
        resources.ApplyResources(EditorButtonImageOptions2, "EditorButtonImageOptions2")
        resources.ApplyResources(SerializableAppearanceObject5, "SerializableAppearanceObject5")
        resources.ApplyResources(SerializableAppearanceObject6, "SerializableAppearanceObject6")
        resources.ApplyResources(SerializableAppearanceObject7, "SerializableAppearanceObject7")
        resources.ApplyResources(SerializableAppearanceObject8, "SerializableAppearanceObject8")
        Me.PathBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("PathBox.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines), resources.GetString("PathBox.Properties.Buttons1"), CType(resources.GetObject("PathBox.Properties.Buttons2"), Integer), CType(resources.GetObject("PathBox.Properties.Buttons3"), Boolean), CType(resources.GetObject("PathBox.Properties.Buttons4"), Boolean), CType(resources.GetObject("PathBox.Properties.Buttons5"), Boolean), EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, resources.GetString("PathBox.Properties.Buttons6"), resources.GetObject("PathBox.Properties.Buttons7"), CType(resources.GetObject("PathBox.Properties.Buttons8"), DevExpress.Utils.SuperToolTip), CType(resources.GetObject("PathBox.Properties.Buttons9"), DevExpress.Utils.ToolTipAnchor))})
        Me.PathBox.Properties.Mask.AutoComplete = CType(resources.GetObject("PathBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.PathBox.Properties.Mask.BeepOnError = CType(resources.GetObject("PathBox.Properties.Mask.BeepOnError"), Boolean)
        Me.PathBox.Properties.Mask.EditMask = resources.GetString("PathBox.Properties.Mask.EditMask")
        Me.PathBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("PathBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.PathBox.Properties.Mask.MaskType = CType(resources.GetObject("PathBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.PathBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("PathBox.Properties.Mask.PlaceHolder"), Char)
        Me.PathBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("PathBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.PathBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("PathBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.PathBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("PathBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.PathBox.Properties.NullValuePrompt = resources.GetString("PathBox.Properties.NullValuePrompt")
        Me.PathBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("PathBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'ReturnBtn
        '
        resources.ApplyResources(Me.ReturnBtn, "ReturnBtn")
        Me.ReturnBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ReturnBtn.ImageOptions.ImageIndex = CType(resources.GetObject("ReturnBtn.ImageOptions.ImageIndex"), Integer)
        Me.ReturnBtn.ImageOptions.SvgImage = CType(resources.GetObject("ReturnBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.ReturnBtn.Name = "ReturnBtn"
        '
        'BackupRestoreBtn
        '
        resources.ApplyResources(Me.BackupRestoreBtn, "BackupRestoreBtn")
        Me.BackupRestoreBtn.ImageOptions.ImageIndex = CType(resources.GetObject("BackupRestoreBtn.ImageOptions.ImageIndex"), Integer)
        Me.BackupRestoreBtn.ImageOptions.SvgImage = CType(resources.GetObject("BackupRestoreBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BackupRestoreBtn.Name = "BackupRestoreBtn"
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
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'LayoutBackupRestoreForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Appearance.FontSizeDelta = CType(resources.GetObject("LayoutBackupRestoreForm.Appearance.FontSizeDelta"), Integer)
        Me.Appearance.FontStyleDelta = CType(resources.GetObject("LayoutBackupRestoreForm.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.Appearance.GradientMode = CType(resources.GetObject("LayoutBackupRestoreForm.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.Appearance.Image = CType(resources.GetObject("LayoutBackupRestoreForm.Appearance.Image"), System.Drawing.Image)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ReturnBtn
        Me.Controls.Add(Me.ControlsPanel)
        Me.MaximizeBox = False
        Me.Name = "LayoutBackupRestoreForm"
        Me.ShowIcon = False
        CType(Me.ControlsPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ControlsPanel.ResumeLayout(False)
        Me.ControlsPanel.PerformLayout()
        CType(Me.NameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PathBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ControlsPanel As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BackupRestoreBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PathBox As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents ReturnBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents NameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As Label
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
End Class
