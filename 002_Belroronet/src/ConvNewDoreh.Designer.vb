<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConvNewDoreh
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.HesabDetailChk = New System.Windows.Forms.CheckBox()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CatalogNameTxt = New DevExpress.XtraEditors.TextEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataPathTxt = New DevExpress.XtraEditors.ButtonEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.DateBox = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        CType(Me.CatalogNameTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataPathTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(274, 214)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(115, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "شروع"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'HesabDetailChk
        '
        Me.HesabDetailChk.AutoSize = True
        Me.HesabDetailChk.BackColor = System.Drawing.Color.Transparent
        Me.HesabDetailChk.Location = New System.Drawing.Point(228, 110)
        Me.HesabDetailChk.Name = "HesabDetailChk"
        Me.HesabDetailChk.Size = New System.Drawing.Size(160, 17)
        Me.HesabDetailChk.TabIndex = 3
        Me.HesabDetailChk.Text = "انتقال جزییات حساب اشخاص"
        Me.HesabDetailChk.UseVisualStyleBackColor = False
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Location = New System.Drawing.Point(12, 214)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(103, 23)
        Me.SimpleButton1.TabIndex = 4
        Me.SimpleButton1.Text = "خروج"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 13)
        Me.Label1.TabIndex = 5
        '
        'CatalogNameTxt
        '
        Me.CatalogNameTxt.Location = New System.Drawing.Point(3, 38)
        Me.CatalogNameTxt.Name = "CatalogNameTxt"
        Me.CatalogNameTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CatalogNameTxt.Size = New System.Drawing.Size(286, 20)
        Me.CatalogNameTxt.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(338, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "اسم دوره"
        '
        'DataPathTxt
        '
        Me.DataPathTxt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataPathTxt.EditValue = ""
        Me.DataPathTxt.EnterMoveNextControl = True
        Me.DataPathTxt.Location = New System.Drawing.Point(3, 12)
        Me.DataPathTxt.Name = "DataPathTxt"
        Me.DataPathTxt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, True, DevExpress.Utils.HorzAlignment.Center, Nothing)})
        Me.DataPathTxt.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.DataPathTxt.Properties.NullText = "بدون تصویر پس زمینه"
        Me.DataPathTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DataPathTxt.Size = New System.Drawing.Size(286, 20)
        Me.DataPathTxt.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(295, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "مسیر فایل دیتا بیس"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1.Location = New System.Drawing.Point(102, 87)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(286, 17)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "انتقال کالاهای بدون موجودی با در نظر گرفتن آخرین گردش"
        Me.CheckBox1.UseVisualStyleBackColor = False
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox2.Location = New System.Drawing.Point(264, 64)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(124, 17)
        Me.CheckBox2.TabIndex = 3
        Me.CheckBox2.Text = "انتقال کالاهای متروک"
        Me.CheckBox2.UseVisualStyleBackColor = False
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox3.Location = New System.Drawing.Point(102, 133)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(287, 17)
        Me.CheckBox3.TabIndex = 3
        Me.CheckBox3.Text = "انتقال اشخاص بدون موجودی با در نظر گرفتن آخرین گردش"
        Me.CheckBox3.UseVisualStyleBackColor = False
        '
        'DateBox
        '
        Me.DateBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateBox.EditValue = ""
        Me.DateBox.EnterMoveNextControl = True
        Me.DateBox.Location = New System.Drawing.Point(3, 133)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.DateBox.Size = New System.Drawing.Size(100, 20)
        Me.DateBox.TabIndex = 10
        '
        'TextEdit1
        '
        Me.TextEdit1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextEdit1.EditValue = ""
        Me.TextEdit1.EnterMoveNextControl = True
        Me.TextEdit1.Location = New System.Drawing.Point(3, 87)
        Me.TextEdit1.Name = "TextEdit1"
        Me.TextEdit1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextEdit1.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit1.TabIndex = 11
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox4.Location = New System.Drawing.Point(254, 156)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(134, 17)
        Me.CheckBox4.TabIndex = 3
        Me.CheckBox4.Text = "انتقال جزییات حساب ها"
        Me.CheckBox4.UseVisualStyleBackColor = False
        '
        'ConvNewDoreh
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 249)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.DateBox)
        Me.Controls.Add(Me.DataPathTxt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CatalogNameTxt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.HesabDetailChk)
        Me.Controls.Add(Me.Button1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ConvNewDoreh"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "انتقال به دوره جدید"
        CType(Me.CatalogNameTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataPathTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As Button
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents HesabDetailChk As CheckBox
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label1 As Label
    Friend WithEvents CatalogNameTxt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label3 As Label
    Friend WithEvents DataPathTxt As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents DateBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CheckBox4 As CheckBox
End Class
