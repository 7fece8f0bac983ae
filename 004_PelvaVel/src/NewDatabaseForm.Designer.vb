<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewDatabaseForm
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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewDatabaseForm))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.DatabaseNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.OkBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.BackupPath = New DevExpress.XtraEditors.ButtonEdit()
        Me.ServerNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.OldDatabaseNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.DatabaseNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.BackupPath.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ServerNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OldDatabaseNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'DatabaseNameBox
        '
        Me.DatabaseNameBox.Location = New System.Drawing.Point(12, 72)
        Me.DatabaseNameBox.Name = "DatabaseNameBox"
        Me.DatabaseNameBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DatabaseNameBox.Size = New System.Drawing.Size(173, 26)
        Me.DatabaseNameBox.StyleController = Me.LayoutControl1
        Me.DatabaseNameBox.TabIndex = 15
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.CancelBtn)
        Me.LayoutControl1.Controls.Add(Me.OkBtn)
        Me.LayoutControl1.Controls.Add(Me.BackupPath)
        Me.LayoutControl1.Controls.Add(Me.ServerNameBox)
        Me.LayoutControl1.Controls.Add(Me.DatabaseNameBox)
        Me.LayoutControl1.Controls.Add(Me.OldDatabaseNameBox)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(435, 291)
        Me.LayoutControl1.TabIndex = 23
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'CancelBtn
        '
        Me.CancelBtn.Location = New System.Drawing.Point(12, 227)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(203, 52)
        Me.CancelBtn.StyleController = Me.LayoutControl1
        Me.CancelBtn.TabIndex = 23
        Me.CancelBtn.Text = "انصراف"
        '
        'OkBtn
        '
        Me.OkBtn.Location = New System.Drawing.Point(219, 227)
        Me.OkBtn.Name = "OkBtn"
        Me.OkBtn.Size = New System.Drawing.Size(204, 52)
        Me.OkBtn.StyleController = Me.LayoutControl1
        Me.OkBtn.TabIndex = 22
        Me.OkBtn.Text = "شروع"
        '
        'BackupPath
        '
        Me.BackupPath.EditValue = ""
        Me.BackupPath.EnterMoveNextControl = True
        Me.BackupPath.Location = New System.Drawing.Point(12, 122)
        Me.BackupPath.Name = "BackupPath"
        EditorButtonImageOptions1.EnableTransparency = False
        Me.BackupPath.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, True, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.BackupPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BackupPath.Size = New System.Drawing.Size(411, 26)
        Me.BackupPath.StyleController = Me.LayoutControl1
        Me.BackupPath.TabIndex = 21
        '
        'ServerNameBox
        '
        Me.ServerNameBox.EnterMoveNextControl = True
        Me.ServerNameBox.Location = New System.Drawing.Point(12, 12)
        Me.ServerNameBox.Name = "ServerNameBox"
        Me.ServerNameBox.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ServerNameBox.Properties.Appearance.Options.UseBackColor = True
        Me.ServerNameBox.Properties.Appearance.Options.UseTextOptions = True
        Me.ServerNameBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ServerNameBox.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.ServerNameBox.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ServerNameBox.Properties.ReadOnly = True
        Me.ServerNameBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ServerNameBox.Size = New System.Drawing.Size(173, 26)
        Me.ServerNameBox.StyleController = Me.LayoutControl1
        Me.ServerNameBox.TabIndex = 20
        Me.ServerNameBox.TabStop = False
        '
        'OldDatabaseNameBox
        '
        Me.OldDatabaseNameBox.EnterMoveNextControl = True
        Me.OldDatabaseNameBox.Location = New System.Drawing.Point(12, 42)
        Me.OldDatabaseNameBox.Name = "OldDatabaseNameBox"
        Me.OldDatabaseNameBox.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OldDatabaseNameBox.Properties.Appearance.Options.UseBackColor = True
        Me.OldDatabaseNameBox.Properties.Appearance.Options.UseTextOptions = True
        Me.OldDatabaseNameBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OldDatabaseNameBox.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.OldDatabaseNameBox.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OldDatabaseNameBox.Properties.ReadOnly = True
        Me.OldDatabaseNameBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OldDatabaseNameBox.Size = New System.Drawing.Size(173, 26)
        Me.OldDatabaseNameBox.StyleController = Me.LayoutControl1
        Me.OldDatabaseNameBox.TabIndex = 19
        Me.OldDatabaseNameBox.TabStop = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.EmptySpaceItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(435, 291)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.ServerNameBox
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(415, 30)
        Me.LayoutControlItem1.Text = "سرور"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(235, 17)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 140)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(415, 75)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.OldDatabaseNameBox
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(415, 30)
        Me.LayoutControlItem2.Text = "دوره"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(235, 17)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.DatabaseNameBox
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 60)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(415, 30)
        Me.LayoutControlItem3.Text = "اسم دوره جدید"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(235, 17)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.BackupPath
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 90)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(415, 50)
        Me.LayoutControlItem4.Text = "مسیرفایل پشتیبان مربوط به دوره گذشته"
        Me.LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Top
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(235, 17)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.OkBtn
        Me.LayoutControlItem5.Location = New System.Drawing.Point(207, 215)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(208, 56)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.CancelBtn
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 215)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(207, 56)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'NewDatabaseForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ClientSize = New System.Drawing.Size(435, 291)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NewDatabaseForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "انتقال حساب ها"
        CType(Me.DatabaseNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.BackupPath.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ServerNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OldDatabaseNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents FormCustomiser1 As FormCustomiser
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents DatabaseNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ServerNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents OldDatabaseNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents BackupPath As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OkBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
End Class
