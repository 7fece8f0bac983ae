<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RestoreOptionFrm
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
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OldServerNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.RestoreBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.RestoreDatabaseTxt = New System.Windows.Forms.ComboBox()
        Me.RestoreServerBox = New System.Windows.Forms.ComboBox()
        Me.OldDatabaseNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.RestoreTab = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.AdvTab = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem1 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.OldServerNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.OldDatabaseNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RestoreTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AdvTab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'OldServerNameBox
        '
        Me.OldServerNameBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OldServerNameBox.EnterMoveNextControl = True
        Me.OldServerNameBox.Location = New System.Drawing.Point(24, 92)
        Me.OldServerNameBox.Name = "OldServerNameBox"
        Me.OldServerNameBox.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OldServerNameBox.Properties.Appearance.Options.UseBackColor = True
        Me.OldServerNameBox.Properties.Appearance.Options.UseTextOptions = True
        Me.OldServerNameBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OldServerNameBox.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.OldServerNameBox.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OldServerNameBox.Properties.ReadOnly = True
        Me.OldServerNameBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OldServerNameBox.Size = New System.Drawing.Size(322, 26)
        Me.OldServerNameBox.StyleController = Me.LayoutControl1
        Me.OldServerNameBox.TabIndex = 13
        Me.OldServerNameBox.TabStop = False
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.RestoreBtn)
        Me.LayoutControl1.Controls.Add(Me.RestoreDatabaseTxt)
        Me.LayoutControl1.Controls.Add(Me.RestoreServerBox)
        Me.LayoutControl1.Controls.Add(Me.OldServerNameBox)
        Me.LayoutControl1.Controls.Add(Me.OldDatabaseNameBox)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(475, 279)
        Me.LayoutControl1.TabIndex = 18
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'RestoreBtn
        '
        Me.RestoreBtn.Location = New System.Drawing.Point(12, 215)
        Me.RestoreBtn.Name = "RestoreBtn"
        Me.RestoreBtn.Size = New System.Drawing.Size(451, 52)
        Me.RestoreBtn.StyleController = Me.LayoutControl1
        Me.RestoreBtn.TabIndex = 15
        Me.RestoreBtn.Text = "بازیابی اطلاعات"
        '
        'RestoreDatabaseTxt
        '
        Me.RestoreDatabaseTxt.FormattingEnabled = True
        Me.RestoreDatabaseTxt.Location = New System.Drawing.Point(24, 122)
        Me.RestoreDatabaseTxt.Name = "RestoreDatabaseTxt"
        Me.RestoreDatabaseTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RestoreDatabaseTxt.Size = New System.Drawing.Size(322, 25)
        Me.RestoreDatabaseTxt.TabIndex = 14
        '
        'RestoreServerBox
        '
        Me.RestoreServerBox.FormattingEnabled = True
        Me.RestoreServerBox.Location = New System.Drawing.Point(24, 92)
        Me.RestoreServerBox.Name = "RestoreServerBox"
        Me.RestoreServerBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RestoreServerBox.Size = New System.Drawing.Size(322, 25)
        Me.RestoreServerBox.TabIndex = 13
        '
        'OldDatabaseNameBox
        '
        Me.OldDatabaseNameBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OldDatabaseNameBox.EnterMoveNextControl = True
        Me.OldDatabaseNameBox.Location = New System.Drawing.Point(24, 122)
        Me.OldDatabaseNameBox.Name = "OldDatabaseNameBox"
        Me.OldDatabaseNameBox.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OldDatabaseNameBox.Properties.Appearance.Options.UseBackColor = True
        Me.OldDatabaseNameBox.Properties.Appearance.Options.UseTextOptions = True
        Me.OldDatabaseNameBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OldDatabaseNameBox.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.OldDatabaseNameBox.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OldDatabaseNameBox.Properties.ReadOnly = True
        Me.OldDatabaseNameBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OldDatabaseNameBox.Size = New System.Drawing.Size(322, 26)
        Me.OldDatabaseNameBox.StyleController = Me.LayoutControl1
        Me.OldDatabaseNameBox.TabIndex = 12
        Me.OldDatabaseNameBox.TabStop = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.RestoreTab, Me.SimpleLabelItem1, Me.LayoutControlItem5})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(475, 279)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 152)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(455, 51)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'RestoreTab
        '
        Me.RestoreTab.Location = New System.Drawing.Point(0, 21)
        Me.RestoreTab.Name = "RestoreTab"
        Me.RestoreTab.SelectedTabPage = Me.LayoutControlGroup2
        Me.RestoreTab.SelectedTabPageIndex = 0
        Me.RestoreTab.Size = New System.Drawing.Size(455, 131)
        Me.RestoreTab.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.AdvTab})
        '
        'AdvTab
        '
        Me.AdvTab.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem4})
        Me.AdvTab.Location = New System.Drawing.Point(0, 0)
        Me.AdvTab.Name = "AdvTab"
        Me.AdvTab.Size = New System.Drawing.Size(431, 60)
        Me.AdvTab.Text = "پیشرفته"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.RestoreServerBox
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(431, 30)
        Me.LayoutControlItem3.Text = "نام سرور دیتابیس"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(102, 17)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.RestoreDatabaseTxt
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(431, 30)
        Me.LayoutControlItem4.Text = "نام دوره"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(102, 17)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(431, 60)
        Me.LayoutControlGroup2.Text = "بازیابی"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.OldDatabaseNameBox
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(431, 30)
        Me.LayoutControlItem1.Text = "دوره"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(102, 17)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.OldServerNameBox
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(431, 30)
        Me.LayoutControlItem2.Text = "سرور"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(102, 17)
        '
        'SimpleLabelItem1
        '
        Me.SimpleLabelItem1.AllowHotTrack = False
        Me.SimpleLabelItem1.Location = New System.Drawing.Point(0, 0)
        Me.SimpleLabelItem1.Name = "SimpleLabelItem1"
        Me.SimpleLabelItem1.Size = New System.Drawing.Size(455, 21)
        Me.SimpleLabelItem1.Text = "باز یابی اطلاعات فقط از طریق کامپیوتر مرکزی صورت می پذیرد"
        Me.SimpleLabelItem1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.SimpleLabelItem1.TextSize = New System.Drawing.Size(351, 17)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.RestoreBtn
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 203)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(455, 56)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'RestoreOptionFrm
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(475, 279)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RestoreOptionFrm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "بازیابی اطلاعات"
        Me.TopMost = True
        CType(Me.OldServerNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.OldDatabaseNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RestoreTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AdvTab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RestoreServerBox As ComboBox
    Friend WithEvents RestoreDatabaseTxt As ComboBox
    Friend WithEvents OldServerNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents OldDatabaseNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents RestoreBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents RestoreTab As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AdvTab As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem1 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
End Class
