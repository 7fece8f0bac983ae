<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LayoutSettingsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LayoutSettingsForm))
        Me.RemoveBackGroundBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.OkBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.MainFormImgLayoutCMB = New System.Windows.Forms.ComboBox()
        Me.MainFormIMGPathBox = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        CType(Me.MainFormIMGPathBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RemoveBackGroundBTN
        '
        Me.RemoveBackGroundBTN.ImageOptions.Image = My.Resources._exit
        resources.ApplyResources(Me.RemoveBackGroundBTN, "RemoveBackGroundBTN")
        Me.RemoveBackGroundBTN.Name = "RemoveBackGroundBTN"
        '
        'OkBtn
        '
        Me.OkBtn.ImageOptions.Image = My.Resources.save_share
        resources.ApplyResources(Me.OkBtn, "OkBtn")
        Me.OkBtn.Name = "OkBtn"
        '
        'MainFormImgLayoutCMB
        '
        Me.MainFormImgLayoutCMB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MainFormImgLayoutCMB.FormattingEnabled = True
        resources.ApplyResources(Me.MainFormImgLayoutCMB, "MainFormImgLayoutCMB")
        Me.MainFormImgLayoutCMB.Name = "MainFormImgLayoutCMB"
        '
        'MainFormIMGPathBox
        '
        Me.MainFormIMGPathBox.EnterMoveNextControl = True
        resources.ApplyResources(Me.MainFormIMGPathBox, "MainFormIMGPathBox")
        Me.MainFormIMGPathBox.Name = "MainFormIMGPathBox"
        Me.MainFormIMGPathBox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("MainFormIMGPathBox.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.MainFormIMGPathBox.Properties.NullText = resources.GetString("MainFormIMGPathBox.Properties.NullText")
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.RemoveBackGroundBTN)
        Me.GroupControl1.Controls.Add(Me.MainFormImgLayoutCMB)
        Me.GroupControl1.Controls.Add(Me.OkBtn)
        Me.GroupControl1.Controls.Add(Me.Label1)
        Me.GroupControl1.Controls.Add(Me.Label2)
        Me.GroupControl1.Controls.Add(Me.MainFormIMGPathBox)
        resources.ApplyResources(Me.GroupControl1, "GroupControl1")
        Me.GroupControl1.Name = "GroupControl1"
        '
        'LayoutSettingsForm
        '
        Me.Appearance.Options.UseFont = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LayoutSettingsForm"
        CType(Me.MainFormIMGPathBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MainFormIMGPathBox As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents OkBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MainFormImgLayoutCMB As ComboBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents RemoveBackGroundBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
End Class
