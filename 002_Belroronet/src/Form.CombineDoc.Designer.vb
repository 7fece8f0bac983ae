<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CombineDocumentForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CombineDocumentForm))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DatePnl = New System.Windows.Forms.GroupBox()
        Me.ToDateBox = New PelvaVel.DateBoxPro()
        Me.FromDateBox = New PelvaVel.DateBoxPro()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.NoPnl = New System.Windows.Forms.GroupBox()
        Me.ToCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FromCodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button1 = New DevExpress.XtraEditors.SimpleButton()
        Me.DocCodePnl = New System.Windows.Forms.GroupBox()
        Me.DocCodeEdit = New DevExpress.XtraEditors.TextEdit()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.DatePnl.SuspendLayout()
        Me.NoPnl.SuspendLayout()
        CType(Me.ToCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FromCodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DocCodePnl.SuspendLayout()
        CType(Me.DocCodeEdit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'DatePnl
        '
        resources.ApplyResources(Me.DatePnl, "DatePnl")
        Me.DatePnl.Controls.Add(Me.ToDateBox)
        Me.DatePnl.Controls.Add(Me.FromDateBox)
        Me.DatePnl.Controls.Add(Me.Label3)
        Me.DatePnl.Controls.Add(Me.Label1)
        Me.DatePnl.Name = "DatePnl"
        Me.DatePnl.TabStop = False
        '
        'ToDateBox
        '
        resources.ApplyResources(Me.ToDateBox, "ToDateBox")
        Me.ToDateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Persian
        Me.ToDateBox.Editable = True
        Me.ToDateBox.EditValue = "1395/04/30"
        Me.ToDateBox.MiladiDate = New Date(2016, 7, 20, 0, 0, 0, 0)
        Me.ToDateBox.Name = "ToDateBox"
        Me.ToDateBox.ShamsiDate = "1395/04/30"
        '
        'FromDateBox
        '
        resources.ApplyResources(Me.FromDateBox, "FromDateBox")
        Me.FromDateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Persian
        Me.FromDateBox.Editable = True
        Me.FromDateBox.EditValue = "1395/04/30"
        Me.FromDateBox.MiladiDate = New Date(2016, 7, 20, 0, 0, 0, 0)
        Me.FromDateBox.Name = "FromDateBox"
        Me.FromDateBox.ShamsiDate = "1395/04/30"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'SabtBtn
        '
        resources.ApplyResources(Me.SabtBtn, "SabtBtn")
        Me.SabtBtn.ImageOptions.Image = My.Resources.Resources.save_share
        Me.SabtBtn.ImageOptions.ImageIndex = CType(resources.GetObject("SabtBtn.ImageOptions.ImageIndex"), Integer)
        Me.SabtBtn.ImageOptions.SvgImage = CType(resources.GetObject("SabtBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SabtBtn.Name = "SabtBtn"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'NoPnl
        '
        resources.ApplyResources(Me.NoPnl, "NoPnl")
        Me.NoPnl.Controls.Add(Me.ToCodeBox)
        Me.NoPnl.Controls.Add(Me.Label2)
        Me.NoPnl.Controls.Add(Me.FromCodeBox)
        Me.NoPnl.Controls.Add(Me.Label4)
        Me.NoPnl.Name = "NoPnl"
        Me.NoPnl.TabStop = False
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
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.ImageOptions.Image = My.Resources.Resources._exit
        Me.Button1.ImageOptions.ImageIndex = CType(resources.GetObject("Button1.ImageOptions.ImageIndex"), Integer)
        Me.Button1.ImageOptions.SvgImage = CType(resources.GetObject("Button1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Button1.Name = "Button1"
        '
        'DocCodePnl
        '
        resources.ApplyResources(Me.DocCodePnl, "DocCodePnl")
        Me.DocCodePnl.Controls.Add(Me.DocCodeEdit)
        Me.DocCodePnl.Controls.Add(Me.Label6)
        Me.DocCodePnl.Name = "DocCodePnl"
        Me.DocCodePnl.TabStop = False
        '
        'DocCodeEdit
        '
        resources.ApplyResources(Me.DocCodeEdit, "DocCodeEdit")
        Me.DocCodeEdit.EnterMoveNextControl = True
        Me.DocCodeEdit.Name = "DocCodeEdit"
        Me.DocCodeEdit.Properties.AccessibleDescription = resources.GetString("DocCodeEdit.Properties.AccessibleDescription")
        Me.DocCodeEdit.Properties.AccessibleName = resources.GetString("DocCodeEdit.Properties.AccessibleName")
        Me.DocCodeEdit.Properties.AutoHeight = CType(resources.GetObject("DocCodeEdit.Properties.AutoHeight"), Boolean)
        Me.DocCodeEdit.Properties.Mask.AutoComplete = CType(resources.GetObject("DocCodeEdit.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.DocCodeEdit.Properties.Mask.BeepOnError = CType(resources.GetObject("DocCodeEdit.Properties.Mask.BeepOnError"), Boolean)
        Me.DocCodeEdit.Properties.Mask.EditMask = resources.GetString("DocCodeEdit.Properties.Mask.EditMask")
        Me.DocCodeEdit.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("DocCodeEdit.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.DocCodeEdit.Properties.Mask.MaskType = CType(resources.GetObject("DocCodeEdit.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.DocCodeEdit.Properties.Mask.PlaceHolder = CType(resources.GetObject("DocCodeEdit.Properties.Mask.PlaceHolder"), Char)
        Me.DocCodeEdit.Properties.Mask.SaveLiteral = CType(resources.GetObject("DocCodeEdit.Properties.Mask.SaveLiteral"), Boolean)
        Me.DocCodeEdit.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("DocCodeEdit.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.DocCodeEdit.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("DocCodeEdit.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.DocCodeEdit.Properties.NullValuePrompt = resources.GetString("DocCodeEdit.Properties.NullValuePrompt")
        Me.DocCodeEdit.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("DocCodeEdit.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'CombineDocumentForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Appearance.FontSizeDelta = CType(resources.GetObject("CombineDocumentForm.Appearance.FontSizeDelta"), Integer)
        Me.Appearance.FontStyleDelta = CType(resources.GetObject("CombineDocumentForm.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.Appearance.GradientMode = CType(resources.GetObject("CombineDocumentForm.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.Appearance.Image = CType(resources.GetObject("CombineDocumentForm.Appearance.Image"), System.Drawing.Image)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button1
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.SabtBtn)
        Me.Controls.Add(Me.DocCodePnl)
        Me.Controls.Add(Me.NoPnl)
        Me.Controls.Add(Me.DatePnl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CombineDocumentForm"
        Me.ShowInTaskbar = False
        Me.DatePnl.ResumeLayout(False)
        Me.DatePnl.PerformLayout()
        Me.NoPnl.ResumeLayout(False)
        Me.NoPnl.PerformLayout()
        CType(Me.ToCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FromCodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DocCodePnl.ResumeLayout(False)
        Me.DocCodePnl.PerformLayout()
        CType(Me.DocCodeEdit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents DatePnl As GroupBox
    Friend WithEvents SabtBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents Label3 As Label
    Friend WithEvents Button1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents NoPnl As GroupBox
    Friend WithEvents ToCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents FromCodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As Label
    Friend WithEvents DocCodePnl As GroupBox
    Friend WithEvents DocCodeEdit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label6 As Label
    Friend WithEvents ToDateBox As PelvaVel.DateBoxPro
    Friend WithEvents FromDateBox As PelvaVel.DateBoxPro
End Class
