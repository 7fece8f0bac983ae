<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuManagerFrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MenuManagerFrm))
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.OKBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.Lists = New DevExpress.XtraEditors.ListBoxControl()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        CType(Me.Lists, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.OKBtn.ImageOptions.ImageIndex = CType(resources.GetObject("OKBtn.ImageOptions.ImageIndex"), Integer)
        Me.OKBtn.ImageOptions.SvgImage = CType(resources.GetObject("OKBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.OKBtn.Name = "OKBtn"
        '
        'Lists
        '
        resources.ApplyResources(Me.Lists, "Lists")
        Me.Lists.Appearance.FontSizeDelta = CType(resources.GetObject("Lists.Appearance.FontSizeDelta"), Integer)
        Me.Lists.Appearance.FontStyleDelta = CType(resources.GetObject("Lists.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.Lists.Appearance.GradientMode = CType(resources.GetObject("Lists.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.Lists.Appearance.Image = CType(resources.GetObject("Lists.Appearance.Image"), System.Drawing.Image)
        Me.Lists.Appearance.Options.UseTextOptions = True
        Me.Lists.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.Lists.Name = "Lists"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'MenuManagerFrm
        '
        Me.AcceptButton = Me.OKBtn
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBtn
        Me.ControlBox = False
        Me.Controls.Add(Me.Lists)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.OKBtn)
        Me.Name = "MenuManagerFrm"
        CType(Me.Lists, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CancelBtn As Global.DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OKBtn As Global.DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Lists As Global.DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
End Class
