<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputDataForAutoNumberingFrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InputDataForAutoNumberingFrm))
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.OKBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.StartTxt = New DevExpress.XtraEditors.TextEdit()
        Me.StepTxt = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        CType(Me.StartTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StepTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = My.Resources.Resources.cancel1
        Me.CancelBtn.ImageOptions.ImageIndex = CType(resources.GetObject("CancelBtn.ImageOptions.ImageIndex"), Integer)
        Me.CancelBtn.ImageOptions.SvgImage = CType(resources.GetObject("CancelBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.CancelBtn.Name = "CancelBtn"
        '
        'OKBtn
        '
        resources.ApplyResources(Me.OKBtn, "OKBtn")
        Me.OKBtn.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OKBtn.ImageOptions.Image = My.Resources.Resources.SabtBtn
        Me.OKBtn.ImageOptions.ImageIndex = CType(resources.GetObject("OKBtn.ImageOptions.ImageIndex"), Integer)
        Me.OKBtn.ImageOptions.SvgImage = CType(resources.GetObject("OKBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.OKBtn.Name = "OKBtn"
        '
        'StartTxt
        '
        resources.ApplyResources(Me.StartTxt, "StartTxt")
        Me.StartTxt.EnterMoveNextControl = True
        Me.StartTxt.Name = "StartTxt"
        Me.StartTxt.Properties.AccessibleDescription = resources.GetString("StartTxt.Properties.AccessibleDescription")
        Me.StartTxt.Properties.AccessibleName = resources.GetString("StartTxt.Properties.AccessibleName")
        Me.StartTxt.Properties.AutoHeight = CType(resources.GetObject("StartTxt.Properties.AutoHeight"), Boolean)
        Me.StartTxt.Properties.Mask.AutoComplete = CType(resources.GetObject("StartTxt.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.StartTxt.Properties.Mask.BeepOnError = CType(resources.GetObject("StartTxt.Properties.Mask.BeepOnError"), Boolean)
        Me.StartTxt.Properties.Mask.EditMask = resources.GetString("StartTxt.Properties.Mask.EditMask")
        Me.StartTxt.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("StartTxt.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.StartTxt.Properties.Mask.MaskType = CType(resources.GetObject("StartTxt.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.StartTxt.Properties.Mask.PlaceHolder = CType(resources.GetObject("StartTxt.Properties.Mask.PlaceHolder"), Char)
        Me.StartTxt.Properties.Mask.SaveLiteral = CType(resources.GetObject("StartTxt.Properties.Mask.SaveLiteral"), Boolean)
        Me.StartTxt.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("StartTxt.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.StartTxt.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("StartTxt.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.StartTxt.Properties.NullValuePrompt = resources.GetString("StartTxt.Properties.NullValuePrompt")
        Me.StartTxt.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("StartTxt.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'StepTxt
        '
        resources.ApplyResources(Me.StepTxt, "StepTxt")
        Me.StepTxt.EnterMoveNextControl = True
        Me.StepTxt.Name = "StepTxt"
        Me.StepTxt.Properties.AccessibleDescription = resources.GetString("StepTxt.Properties.AccessibleDescription")
        Me.StepTxt.Properties.AccessibleName = resources.GetString("StepTxt.Properties.AccessibleName")
        Me.StepTxt.Properties.AutoHeight = CType(resources.GetObject("StepTxt.Properties.AutoHeight"), Boolean)
        Me.StepTxt.Properties.Mask.AutoComplete = CType(resources.GetObject("StepTxt.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.StepTxt.Properties.Mask.BeepOnError = CType(resources.GetObject("StepTxt.Properties.Mask.BeepOnError"), Boolean)
        Me.StepTxt.Properties.Mask.EditMask = resources.GetString("StepTxt.Properties.Mask.EditMask")
        Me.StepTxt.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("StepTxt.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.StepTxt.Properties.Mask.MaskType = CType(resources.GetObject("StepTxt.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.StepTxt.Properties.Mask.PlaceHolder = CType(resources.GetObject("StepTxt.Properties.Mask.PlaceHolder"), Char)
        Me.StepTxt.Properties.Mask.SaveLiteral = CType(resources.GetObject("StepTxt.Properties.Mask.SaveLiteral"), Boolean)
        Me.StepTxt.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("StepTxt.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.StepTxt.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("StepTxt.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.StepTxt.Properties.NullValuePrompt = resources.GetString("StepTxt.Properties.NullValuePrompt")
        Me.StepTxt.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("StepTxt.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'InputDataForAutoNumberingFrm
        '
        resources.ApplyResources(Me, "$this")
        Me.Appearance.FontSizeDelta = CType(resources.GetObject("InputDataForAutoNumberingFrm.Appearance.FontSizeDelta"), Integer)
        Me.Appearance.FontStyleDelta = CType(resources.GetObject("InputDataForAutoNumberingFrm.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.Appearance.GradientMode = CType(resources.GetObject("InputDataForAutoNumberingFrm.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.Appearance.Image = CType(resources.GetObject("InputDataForAutoNumberingFrm.Appearance.Image"), System.Drawing.Image)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.StepTxt)
        Me.Controls.Add(Me.StartTxt)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.OKBtn)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InputDataForAutoNumberingFrm"
        CType(Me.StartTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StepTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OKBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents StepTxt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents StartTxt As DevExpress.XtraEditors.TextEdit
End Class
