<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutoGetMoneyFrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AutoGetMoneyFrm))
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.GetInAmount = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TotalAmount = New DevExpress.XtraEditors.TextEdit()
        Me.RemainAmount = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.OKBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GetInAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TotalAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RemainAmount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'GetInAmount
        '
        resources.ApplyResources(Me.GetInAmount, "GetInAmount")
        Me.GetInAmount.Name = "GetInAmount"
        Me.GetInAmount.Properties.AccessibleDescription = resources.GetString("GetInAmount.Properties.AccessibleDescription")
        Me.GetInAmount.Properties.AccessibleName = resources.GetString("GetInAmount.Properties.AccessibleName")
        Me.GetInAmount.Properties.Appearance.BackColor = CType(resources.GetObject("GetInAmount.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.GetInAmount.Properties.Appearance.Font = CType(resources.GetObject("GetInAmount.Properties.Appearance.Font"), System.Drawing.Font)
        Me.GetInAmount.Properties.Appearance.FontSizeDelta = CType(resources.GetObject("GetInAmount.Properties.Appearance.FontSizeDelta"), Integer)
        Me.GetInAmount.Properties.Appearance.FontStyleDelta = CType(resources.GetObject("GetInAmount.Properties.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.GetInAmount.Properties.Appearance.ForeColor = CType(resources.GetObject("GetInAmount.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.GetInAmount.Properties.Appearance.GradientMode = CType(resources.GetObject("GetInAmount.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.GetInAmount.Properties.Appearance.Image = CType(resources.GetObject("GetInAmount.Properties.Appearance.Image"), System.Drawing.Image)
        Me.GetInAmount.Properties.Appearance.Options.UseBackColor = True
        Me.GetInAmount.Properties.Appearance.Options.UseFont = True
        Me.GetInAmount.Properties.Appearance.Options.UseForeColor = True
        Me.GetInAmount.Properties.AutoHeight = CType(resources.GetObject("GetInAmount.Properties.AutoHeight"), Boolean)
        Me.GetInAmount.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.GetInAmount.Properties.Mask.AutoComplete = CType(resources.GetObject("GetInAmount.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.GetInAmount.Properties.Mask.BeepOnError = CType(resources.GetObject("GetInAmount.Properties.Mask.BeepOnError"), Boolean)
        Me.GetInAmount.Properties.Mask.EditMask = resources.GetString("GetInAmount.Properties.Mask.EditMask")
        Me.GetInAmount.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("GetInAmount.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.GetInAmount.Properties.Mask.MaskType = CType(resources.GetObject("GetInAmount.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GetInAmount.Properties.Mask.PlaceHolder = CType(resources.GetObject("GetInAmount.Properties.Mask.PlaceHolder"), Char)
        Me.GetInAmount.Properties.Mask.SaveLiteral = CType(resources.GetObject("GetInAmount.Properties.Mask.SaveLiteral"), Boolean)
        Me.GetInAmount.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("GetInAmount.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.GetInAmount.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("GetInAmount.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.GetInAmount.Properties.NullValuePrompt = resources.GetString("GetInAmount.Properties.NullValuePrompt")
        Me.GetInAmount.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("GetInAmount.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TotalAmount
        '
        resources.ApplyResources(Me.TotalAmount, "TotalAmount")
        Me.TotalAmount.Name = "TotalAmount"
        Me.TotalAmount.Properties.AccessibleDescription = resources.GetString("TotalAmount.Properties.AccessibleDescription")
        Me.TotalAmount.Properties.AccessibleName = resources.GetString("TotalAmount.Properties.AccessibleName")
        Me.TotalAmount.Properties.Appearance.BackColor = CType(resources.GetObject("TotalAmount.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.TotalAmount.Properties.Appearance.Font = CType(resources.GetObject("TotalAmount.Properties.Appearance.Font"), System.Drawing.Font)
        Me.TotalAmount.Properties.Appearance.FontSizeDelta = CType(resources.GetObject("TotalAmount.Properties.Appearance.FontSizeDelta"), Integer)
        Me.TotalAmount.Properties.Appearance.FontStyleDelta = CType(resources.GetObject("TotalAmount.Properties.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.TotalAmount.Properties.Appearance.ForeColor = CType(resources.GetObject("TotalAmount.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.TotalAmount.Properties.Appearance.GradientMode = CType(resources.GetObject("TotalAmount.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.TotalAmount.Properties.Appearance.Image = CType(resources.GetObject("TotalAmount.Properties.Appearance.Image"), System.Drawing.Image)
        Me.TotalAmount.Properties.Appearance.Options.UseBackColor = True
        Me.TotalAmount.Properties.Appearance.Options.UseFont = True
        Me.TotalAmount.Properties.Appearance.Options.UseForeColor = True
        Me.TotalAmount.Properties.AutoHeight = CType(resources.GetObject("TotalAmount.Properties.AutoHeight"), Boolean)
        Me.TotalAmount.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.TotalAmount.Properties.Mask.AutoComplete = CType(resources.GetObject("TotalAmount.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.TotalAmount.Properties.Mask.BeepOnError = CType(resources.GetObject("TotalAmount.Properties.Mask.BeepOnError"), Boolean)
        Me.TotalAmount.Properties.Mask.EditMask = resources.GetString("TotalAmount.Properties.Mask.EditMask")
        Me.TotalAmount.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("TotalAmount.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.TotalAmount.Properties.Mask.MaskType = CType(resources.GetObject("TotalAmount.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.TotalAmount.Properties.Mask.PlaceHolder = CType(resources.GetObject("TotalAmount.Properties.Mask.PlaceHolder"), Char)
        Me.TotalAmount.Properties.Mask.SaveLiteral = CType(resources.GetObject("TotalAmount.Properties.Mask.SaveLiteral"), Boolean)
        Me.TotalAmount.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("TotalAmount.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.TotalAmount.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("TotalAmount.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.TotalAmount.Properties.NullValuePrompt = resources.GetString("TotalAmount.Properties.NullValuePrompt")
        Me.TotalAmount.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("TotalAmount.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.TotalAmount.Properties.ReadOnly = True
        '
        'RemainAmount
        '
        resources.ApplyResources(Me.RemainAmount, "RemainAmount")
        Me.RemainAmount.Name = "RemainAmount"
        Me.RemainAmount.Properties.AccessibleDescription = resources.GetString("RemainAmount.Properties.AccessibleDescription")
        Me.RemainAmount.Properties.AccessibleName = resources.GetString("RemainAmount.Properties.AccessibleName")
        Me.RemainAmount.Properties.Appearance.BackColor = CType(resources.GetObject("RemainAmount.Properties.Appearance.BackColor"), System.Drawing.Color)
        Me.RemainAmount.Properties.Appearance.Font = CType(resources.GetObject("RemainAmount.Properties.Appearance.Font"), System.Drawing.Font)
        Me.RemainAmount.Properties.Appearance.FontSizeDelta = CType(resources.GetObject("RemainAmount.Properties.Appearance.FontSizeDelta"), Integer)
        Me.RemainAmount.Properties.Appearance.FontStyleDelta = CType(resources.GetObject("RemainAmount.Properties.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.RemainAmount.Properties.Appearance.ForeColor = CType(resources.GetObject("RemainAmount.Properties.Appearance.ForeColor"), System.Drawing.Color)
        Me.RemainAmount.Properties.Appearance.GradientMode = CType(resources.GetObject("RemainAmount.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.RemainAmount.Properties.Appearance.Image = CType(resources.GetObject("RemainAmount.Properties.Appearance.Image"), System.Drawing.Image)
        Me.RemainAmount.Properties.Appearance.Options.UseBackColor = True
        Me.RemainAmount.Properties.Appearance.Options.UseFont = True
        Me.RemainAmount.Properties.Appearance.Options.UseForeColor = True
        Me.RemainAmount.Properties.AutoHeight = CType(resources.GetObject("RemainAmount.Properties.AutoHeight"), Boolean)
        Me.RemainAmount.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.RemainAmount.Properties.Mask.AutoComplete = CType(resources.GetObject("RemainAmount.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.RemainAmount.Properties.Mask.BeepOnError = CType(resources.GetObject("RemainAmount.Properties.Mask.BeepOnError"), Boolean)
        Me.RemainAmount.Properties.Mask.EditMask = resources.GetString("RemainAmount.Properties.Mask.EditMask")
        Me.RemainAmount.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("RemainAmount.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.RemainAmount.Properties.Mask.MaskType = CType(resources.GetObject("RemainAmount.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RemainAmount.Properties.Mask.PlaceHolder = CType(resources.GetObject("RemainAmount.Properties.Mask.PlaceHolder"), Char)
        Me.RemainAmount.Properties.Mask.SaveLiteral = CType(resources.GetObject("RemainAmount.Properties.Mask.SaveLiteral"), Boolean)
        Me.RemainAmount.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("RemainAmount.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.RemainAmount.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("RemainAmount.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.RemainAmount.Properties.NullValuePrompt = resources.GetString("RemainAmount.Properties.NullValuePrompt")
        Me.RemainAmount.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("RemainAmount.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.RemainAmount.Properties.ReadOnly = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'OKBTN
        '
        resources.ApplyResources(Me.OKBTN, "OKBTN")
        Me.OKBTN.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OKBTN.ImageOptions.Image = My.Resources.Resources.save_share
        Me.OKBTN.ImageOptions.ImageIndex = CType(resources.GetObject("OKBTN.ImageOptions.ImageIndex"), Integer)
        Me.OKBTN.ImageOptions.SvgImage = CType(resources.GetObject("OKBTN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.OKBTN.Name = "OKBTN"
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
        'AutoGetMoneyFrm
        '
        Me.AcceptButton = Me.OKBTN
        resources.ApplyResources(Me, "$this")
        Me.Appearance.FontSizeDelta = CType(resources.GetObject("AutoGetMoneyFrm.Appearance.FontSizeDelta"), Integer)
        Me.Appearance.FontStyleDelta = CType(resources.GetObject("AutoGetMoneyFrm.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.Appearance.GradientMode = CType(resources.GetObject("AutoGetMoneyFrm.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.Appearance.Image = CType(resources.GetObject("AutoGetMoneyFrm.Appearance.Image"), System.Drawing.Image)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBtn
        Me.ControlBox = False
        Me.Controls.Add(Me.OKBTN)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.TotalAmount)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RemainAmount)
        Me.Controls.Add(Me.GetInAmount)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "AutoGetMoneyFrm"
        CType(Me.GetInAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TotalAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RemainAmount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents TotalAmount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label1 As Label
    Friend WithEvents RemainAmount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GetInAmount As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents OKBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
End Class
