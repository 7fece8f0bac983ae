<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AccountSelectFrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AccountSelectFrm))
        Me.DetailListBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.AccountsCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SarFaslCmb = New DevExpress.XtraEditors.LookUpEdit()
        Me.UpAccountListBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        CType(Me.AccountsCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SarFaslCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DetailListBtn
        '
        resources.ApplyResources(Me.DetailListBtn, "DetailListBtn")
        Me.DetailListBtn.ImageOptions.ImageIndex = CType(resources.GetObject("DetailListBtn.ImageOptions.ImageIndex"), Integer)
        Me.DetailListBtn.ImageOptions.SvgImage = CType(resources.GetObject("DetailListBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.DetailListBtn.Name = "DetailListBtn"
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.ImageIndex = CType(resources.GetObject("CancelBtn.ImageOptions.ImageIndex"), Integer)
        Me.CancelBtn.ImageOptions.SvgImage = CType(resources.GetObject("CancelBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.CancelBtn.Name = "CancelBtn"
        '
        'AccountsCMB
        '
        resources.ApplyResources(Me.AccountsCMB, "AccountsCMB")
        Me.AccountsCMB.EnterMoveNextControl = True
        Me.AccountsCMB.Name = "AccountsCMB"
        Me.AccountsCMB.Properties.AccessibleDescription = resources.GetString("AccountsCMB.Properties.AccessibleDescription")
        Me.AccountsCMB.Properties.AccessibleName = resources.GetString("AccountsCMB.Properties.AccessibleName")
        Me.AccountsCMB.Properties.AppearanceFocused.FontSizeDelta = CType(resources.GetObject("AccountsCMB.Properties.AppearanceFocused.FontSizeDelta"), Integer)
        Me.AccountsCMB.Properties.AppearanceFocused.FontStyleDelta = CType(resources.GetObject("AccountsCMB.Properties.AppearanceFocused.FontStyleDelta"), System.Drawing.FontStyle)
        Me.AccountsCMB.Properties.AppearanceFocused.GradientMode = CType(resources.GetObject("AccountsCMB.Properties.AppearanceFocused.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.AccountsCMB.Properties.AppearanceFocused.Image = CType(resources.GetObject("AccountsCMB.Properties.AppearanceFocused.Image"), System.Drawing.Image)
        Me.AccountsCMB.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.AccountsCMB.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.AccountsCMB.Properties.AutoHeight = CType(resources.GetObject("AccountsCMB.Properties.AutoHeight"), Boolean)
        Me.AccountsCMB.Properties.AutoSearchColumnIndex = 1
        Me.AccountsCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("AccountsCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.AccountsCMB.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.AccountsCMB.Properties.DisplayMember = "Title"
        Me.AccountsCMB.Properties.HeaderClickMode = DevExpress.XtraEditors.Controls.HeaderClickMode.AutoSearch
        Me.AccountsCMB.Properties.NullText = resources.GetString("AccountsCMB.Properties.NullText")
        Me.AccountsCMB.Properties.NullValuePrompt = resources.GetString("AccountsCMB.Properties.NullValuePrompt")
        Me.AccountsCMB.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("AccountsCMB.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.AccountsCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.AccountsCMB.Properties.ValueMember = "AccountSysCode"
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
        'SarFaslCmb
        '
        resources.ApplyResources(Me.SarFaslCmb, "SarFaslCmb")
        Me.SarFaslCmb.EnterMoveNextControl = True
        Me.SarFaslCmb.Name = "SarFaslCmb"
        Me.SarFaslCmb.Properties.AccessibleDescription = resources.GetString("SarFaslCmb.Properties.AccessibleDescription")
        Me.SarFaslCmb.Properties.AccessibleName = resources.GetString("SarFaslCmb.Properties.AccessibleName")
        Me.SarFaslCmb.Properties.AppearanceFocused.FontSizeDelta = CType(resources.GetObject("SarFaslCmb.Properties.AppearanceFocused.FontSizeDelta"), Integer)
        Me.SarFaslCmb.Properties.AppearanceFocused.FontStyleDelta = CType(resources.GetObject("SarFaslCmb.Properties.AppearanceFocused.FontStyleDelta"), System.Drawing.FontStyle)
        Me.SarFaslCmb.Properties.AppearanceFocused.GradientMode = CType(resources.GetObject("SarFaslCmb.Properties.AppearanceFocused.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.SarFaslCmb.Properties.AppearanceFocused.Image = CType(resources.GetObject("SarFaslCmb.Properties.AppearanceFocused.Image"), System.Drawing.Image)
        Me.SarFaslCmb.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.SarFaslCmb.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.SarFaslCmb.Properties.AutoHeight = CType(resources.GetObject("SarFaslCmb.Properties.AutoHeight"), Boolean)
        Me.SarFaslCmb.Properties.AutoSearchColumnIndex = 1
        Me.SarFaslCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("SarFaslCmb.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.SarFaslCmb.Properties.CloseUpKey = New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.Insert)
        Me.SarFaslCmb.Properties.DisplayMember = "Title"
        Me.SarFaslCmb.Properties.HeaderClickMode = DevExpress.XtraEditors.Controls.HeaderClickMode.AutoSearch
        Me.SarFaslCmb.Properties.NullText = resources.GetString("SarFaslCmb.Properties.NullText")
        Me.SarFaslCmb.Properties.NullValuePrompt = resources.GetString("SarFaslCmb.Properties.NullValuePrompt")
        Me.SarFaslCmb.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("SarFaslCmb.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.SarFaslCmb.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        Me.SarFaslCmb.Properties.ValueMember = "AccountSysCode0"
        '
        'UpAccountListBtn
        '
        resources.ApplyResources(Me.UpAccountListBtn, "UpAccountListBtn")
        Me.UpAccountListBtn.ImageOptions.ImageIndex = CType(resources.GetObject("UpAccountListBtn.ImageOptions.ImageIndex"), Integer)
        Me.UpAccountListBtn.ImageOptions.SvgImage = CType(resources.GetObject("UpAccountListBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.UpAccountListBtn.Name = "UpAccountListBtn"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'AccountSelectFrm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SarFaslCmb)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.AccountsCMB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.UpAccountListBtn)
        Me.Controls.Add(Me.DetailListBtn)
        Me.Controls.Add(Me.CancelBtn)
        Me.MaximizeBox = False
        Me.Name = "AccountSelectFrm"
        Me.ShowInTaskbar = False
        CType(Me.AccountsCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SarFaslCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DetailListBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents AccountsCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents SarFaslCmb As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents UpAccountListBtn As DevExpress.XtraEditors.SimpleButton
End Class
