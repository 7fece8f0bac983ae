<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SettingsForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsForm))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ConvertBtn = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.IsakoPath = New DevExpress.XtraEditors.ButtonEdit()
        Me.IsakoBtn = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.EnteghalBtn = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.ProgramUploadEditbox = New DevExpress.XtraEditors.ButtonEdit()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.GroupBox3.SuspendLayout()
        CType(Me.IsakoPath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.ProgramUploadEditbox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ConvertBtn
        '
        Me.ConvertBtn.Location = New System.Drawing.Point(205, 20)
        Me.ConvertBtn.Name = "ConvertBtn"
        Me.ConvertBtn.Size = New System.Drawing.Size(162, 23)
        Me.ConvertBtn.TabIndex = 0
        Me.ConvertBtn.Text = "تبدیل از حسابداری باستان 6"
        Me.ConvertBtn.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.IsakoPath)
        Me.GroupBox3.Controls.Add(Me.IsakoBtn)
        Me.GroupBox3.Location = New System.Drawing.Point(7, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(373, 54)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "بارگزاری فایل ایساکو"
        '
        'IsakoPath
        '
        Me.IsakoPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.IsakoPath.EditValue = ""
        Me.IsakoPath.EnterMoveNextControl = True
        Me.IsakoPath.Location = New System.Drawing.Point(6, 20)
        Me.IsakoPath.Name = "IsakoPath"
        Me.IsakoPath.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, True, DevExpress.Utils.HorzAlignment.Center, Nothing)})
        Me.IsakoPath.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.IsakoPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.IsakoPath.Size = New System.Drawing.Size(258, 20)
        Me.IsakoPath.TabIndex = 1
        '
        'IsakoBtn
        '
        Me.IsakoBtn.Location = New System.Drawing.Point(278, 18)
        Me.IsakoBtn.Name = "IsakoBtn"
        Me.IsakoBtn.Size = New System.Drawing.Size(89, 23)
        Me.IsakoBtn.TabIndex = 0
        Me.IsakoBtn.Text = "بارگزاری"
        Me.IsakoBtn.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.EnteghalBtn)
        Me.GroupBox6.Controls.Add(Me.ConvertBtn)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 130)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(373, 52)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "تبدیل از ویرایش های گذشته"
        '
        'EnteghalBtn
        '
        Me.EnteghalBtn.Location = New System.Drawing.Point(8, 20)
        Me.EnteghalBtn.Name = "EnteghalBtn"
        Me.EnteghalBtn.Size = New System.Drawing.Size(162, 23)
        Me.EnteghalBtn.TabIndex = 1
        Me.EnteghalBtn.Text = "انتقال حساب به دوره جدید"
        Me.EnteghalBtn.UseVisualStyleBackColor = True
        Me.EnteghalBtn.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ProgramUploadEditbox)
        Me.GroupBox7.Controls.Add(Me.Button2)
        Me.GroupBox7.Location = New System.Drawing.Point(7, 72)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(373, 52)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "ایجاد فایلهای برنامه"
        '
        'ProgramUploadEditbox
        '
        Me.ProgramUploadEditbox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgramUploadEditbox.EditValue = ""
        Me.ProgramUploadEditbox.EnterMoveNextControl = True
        Me.ProgramUploadEditbox.Location = New System.Drawing.Point(6, 20)
        Me.ProgramUploadEditbox.Name = "ProgramUploadEditbox"
        Me.ProgramUploadEditbox.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, True, DevExpress.Utils.HorzAlignment.Center, Nothing)})
        Me.ProgramUploadEditbox.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.ProgramUploadEditbox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProgramUploadEditbox.Size = New System.Drawing.Size(258, 20)
        Me.ProgramUploadEditbox.TabIndex = 1
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(278, 17)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(89, 23)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "ایجاد"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'SettingsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(388, 187)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SettingsForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تنظیمات"
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.IsakoPath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.ProgramUploadEditbox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents IsakoPath As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents IsakoBtn As Button
    Friend WithEvents ConvertBtn As Button
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents ProgramUploadEditbox As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Button2 As Button
    Friend WithEvents EnteghalBtn As Button
End Class
