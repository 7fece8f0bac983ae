<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LayImgViewerFrm
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LayImgViewerFrm))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.IMG = New System.Windows.Forms.PictureBox()
        Me.CancelBtn = New System.Windows.Forms.Button()
        Me.NextBtn = New System.Windows.Forms.Button()
        Me.PrevBtn = New System.Windows.Forms.Button()
        CType(Me.IMG, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'IMG
        '
        Me.IMG.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.IMG.Image = CType(resources.GetObject("IMG.Image"), System.Drawing.Image)
        Me.IMG.Location = New System.Drawing.Point(21, 12)
        Me.IMG.Name = "IMG"
        Me.IMG.Size = New System.Drawing.Size(386, 331)
        Me.IMG.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.IMG.TabIndex = 5
        Me.IMG.TabStop = False
        '
        'CancelBtn
        '
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.Location = New System.Drawing.Point(12, 349)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(75, 23)
        Me.CancelBtn.TabIndex = 6
        Me.CancelBtn.Text = "انصراف"
        Me.CancelBtn.UseVisualStyleBackColor = True
        '
        'NextBtn
        '
        Me.NextBtn.Location = New System.Drawing.Point(332, 349)
        Me.NextBtn.Name = "NextBtn"
        Me.NextBtn.Size = New System.Drawing.Size(75, 23)
        Me.NextBtn.TabIndex = 6
        Me.NextBtn.Text = "بعدی"
        Me.NextBtn.UseVisualStyleBackColor = True
        '
        'PrevBtn
        '
        Me.PrevBtn.Location = New System.Drawing.Point(251, 349)
        Me.PrevBtn.Name = "PrevBtn"
        Me.PrevBtn.Size = New System.Drawing.Size(75, 23)
        Me.PrevBtn.TabIndex = 6
        Me.PrevBtn.Text = "قبلی"
        Me.PrevBtn.UseVisualStyleBackColor = True
        '
        'LayImgViewerFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(436, 384)
        Me.Controls.Add(Me.PrevBtn)
        Me.Controls.Add(Me.NextBtn)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.IMG)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LayImgViewerFrm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "تصاویر"
        CType(Me.IMG, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents IMG As PictureBox
    Friend WithEvents CancelBtn As Button
    Friend WithEvents PrevBtn As Button
    Friend WithEvents NextBtn As Button
End Class
