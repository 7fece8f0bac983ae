<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LockDocumentForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LockDocumentForm))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TitlePNL = New DevExpress.XtraEditors.GroupControl()
        Me.ToDateBox = New PelvaVel.DateBoxPro()
        Me.FromDateBox = New PelvaVel.DateBoxPro()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.GroupBox1 = New DevExpress.XtraEditors.GroupControl()
        Me.ToCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FromCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.TitlePNL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TitlePNL.SuspendLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ToCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FromCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TitlePNL
        '
        resources.ApplyResources(Me.TitlePNL, "TitlePNL")
        Me.TitlePNL.Controls.Add(Me.ToDateBox)
        Me.TitlePNL.Controls.Add(Me.FromDateBox)
        Me.TitlePNL.Controls.Add(Me.Label3)
        Me.TitlePNL.Controls.Add(Me.Label1)
        Me.TitlePNL.Name = "TitlePNL"
        '
        'ToDateBox
        '
        resources.ApplyResources(Me.ToDateBox, "ToDateBox")
        Me.ToDateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.ToDateBox.Editable = True
        Me.ToDateBox.EditValue = "1397/01/31"
        Me.ToDateBox.MiladiDate = New Date(2018, 4, 20, 0, 0, 0, 0)
        Me.ToDateBox.Name = "ToDateBox"
        Me.ToDateBox.ShamsiDate = "1397/01/31"
        '
        'FromDateBox
        '
        resources.ApplyResources(Me.FromDateBox, "FromDateBox")
        Me.FromDateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.FromDateBox.Editable = True
        Me.FromDateBox.EditValue = "1397/01/31"
        Me.FromDateBox.MiladiDate = New Date(2018, 4, 20, 0, 0, 0, 0)
        Me.FromDateBox.Name = "FromDateBox"
        Me.FromDateBox.ShamsiDate = "1397/01/31"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'SabtBtn
        '
        resources.ApplyResources(Me.SabtBtn, "SabtBtn")
        Me.SabtBtn.ImageOptions.Image = My.Resources.Resources.lock
        Me.SabtBtn.ImageOptions.ImageIndex = CType(resources.GetObject("SabtBtn.ImageOptions.ImageIndex"), Integer)
        Me.SabtBtn.ImageOptions.SvgImage = CType(resources.GetObject("SabtBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SabtBtn.Name = "SabtBtn"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.ToCodeBox)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.FromCodeBox)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Name = "GroupBox1"
        '
        'ToCodeBox
        '
        resources.ApplyResources(Me.ToCodeBox, "ToCodeBox")
        Me.ToCodeBox.EnterMoveNextControl = True
        Me.ToCodeBox.Name = "ToCodeBox"
        Me.ToCodeBox.Properties.AccessibleDescription = resources.GetString("ToCodeBox.Properties.AccessibleDescription")
        Me.ToCodeBox.Properties.AccessibleName = resources.GetString("ToCodeBox.Properties.AccessibleName")
        Me.ToCodeBox.Properties.AutoHeight = CType(resources.GetObject("ToCodeBox.Properties.AutoHeight"), Boolean)
        Me.ToCodeBox.Properties.Mask.AutoComplete = CType(resources.GetObject("ToCodeBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.ToCodeBox.Properties.Mask.BeepOnError = CType(resources.GetObject("ToCodeBox.Properties.Mask.BeepOnError"), Boolean)
        Me.ToCodeBox.Properties.Mask.EditMask = resources.GetString("ToCodeBox.Properties.Mask.EditMask")
        Me.ToCodeBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("ToCodeBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.ToCodeBox.Properties.Mask.MaskType = CType(resources.GetObject("ToCodeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.ToCodeBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("ToCodeBox.Properties.Mask.PlaceHolder"), Char)
        Me.ToCodeBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("ToCodeBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.ToCodeBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("ToCodeBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.ToCodeBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("ToCodeBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.ToCodeBox.Properties.NullValuePrompt = resources.GetString("ToCodeBox.Properties.NullValuePrompt")
        Me.ToCodeBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("ToCodeBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'FromCodeBox
        '
        resources.ApplyResources(Me.FromCodeBox, "FromCodeBox")
        Me.FromCodeBox.EnterMoveNextControl = True
        Me.FromCodeBox.Name = "FromCodeBox"
        Me.FromCodeBox.Properties.AccessibleDescription = resources.GetString("FromCodeBox.Properties.AccessibleDescription")
        Me.FromCodeBox.Properties.AccessibleName = resources.GetString("FromCodeBox.Properties.AccessibleName")
        Me.FromCodeBox.Properties.AutoHeight = CType(resources.GetObject("FromCodeBox.Properties.AutoHeight"), Boolean)
        Me.FromCodeBox.Properties.Mask.AutoComplete = CType(resources.GetObject("FromCodeBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.FromCodeBox.Properties.Mask.BeepOnError = CType(resources.GetObject("FromCodeBox.Properties.Mask.BeepOnError"), Boolean)
        Me.FromCodeBox.Properties.Mask.EditMask = resources.GetString("FromCodeBox.Properties.Mask.EditMask")
        Me.FromCodeBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("FromCodeBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.FromCodeBox.Properties.Mask.MaskType = CType(resources.GetObject("FromCodeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.FromCodeBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("FromCodeBox.Properties.Mask.PlaceHolder"), Char)
        Me.FromCodeBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("FromCodeBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.FromCodeBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("FromCodeBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.FromCodeBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("FromCodeBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.FromCodeBox.Properties.NullValuePrompt = resources.GetString("FromCodeBox.Properties.NullValuePrompt")
        Me.FromCodeBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("FromCodeBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.ImageOptions.Image = My.Resources.Resources.unlock
        Me.Button1.ImageOptions.ImageIndex = CType(resources.GetObject("Button1.ImageOptions.ImageIndex"), Integer)
        Me.Button1.ImageOptions.SvgImage = CType(resources.GetObject("Button1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Button1.Name = "Button1"
        '
        'LockDocumentForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Appearance.FontSizeDelta = CType(resources.GetObject("LockDocumentForm.Appearance.FontSizeDelta"), Integer)
        Me.Appearance.FontStyleDelta = CType(resources.GetObject("LockDocumentForm.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.Appearance.GradientMode = CType(resources.GetObject("LockDocumentForm.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.Appearance.Image = CType(resources.GetObject("LockDocumentForm.Appearance.Image"), System.Drawing.Image)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.SabtBtn)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TitlePNL)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LockDocumentForm"
        Me.ShowInTaskbar = False
        CType(Me.TitlePNL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TitlePNL.ResumeLayout(False)
        Me.TitlePNL.PerformLayout()
        CType(Me.GroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ToCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FromCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents TitlePNL As DevExpress.XtraEditors.GroupControl
    Friend WithEvents SabtBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents Label3 As Label
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ToCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents FromCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As Label
    Friend WithEvents ToDateBox As PelvaVel.DateBoxPro
    Friend WithEvents FromDateBox As PelvaVel.DateBoxPro
End Class
