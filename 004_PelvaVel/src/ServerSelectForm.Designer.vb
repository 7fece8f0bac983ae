<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ServerSelectForm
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
        Me.ServersBox = New System.Windows.Forms.ComboBox()
        Me.CancelBtn = New System.Windows.Forms.Button()
        Me.OKBTN = New System.Windows.Forms.Button()
        Me.OldServerNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.RecentConfigBox = New System.Windows.Forms.ComboBox()
        Me.RemoveFromListBtn = New System.Windows.Forms.Button()
        Me.OldDatabaseNameBox = New DevExpress.XtraEditors.TextEdit()
        Me.ConnectionTimeOutTxt = New DevExpress.XtraEditors.SpinEdit()
        Me.CompuresBox = New System.Windows.Forms.ComboBox()
        Me.DatabasesBox = New System.Windows.Forms.ComboBox()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem1 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.OldServerNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.OldDatabaseNameBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ConnectionTimeOutTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = CType(Me, System.Windows.Forms.Form)
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ServersBox
        '
        Me.ServersBox.FormattingEnabled = True
        Me.ServersBox.Location = New System.Drawing.Point(24, 122)
        Me.ServersBox.Name = "ServersBox"
        Me.ServersBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ServersBox.Size = New System.Drawing.Size(291, 25)
        Me.ServersBox.TabIndex = 1
        '
        'CancelBtn
        '
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CancelBtn.Location = New System.Drawing.Point(12, 244)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(223, 39)
        Me.CancelBtn.TabIndex = 2
        Me.CancelBtn.Text = "انصراف"
        Me.CancelBtn.UseVisualStyleBackColor = True
        '
        'OKBTN
        '
        Me.OKBTN.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.OKBTN.Location = New System.Drawing.Point(239, 244)
        Me.OKBTN.Name = "OKBTN"
        Me.OKBTN.Size = New System.Drawing.Size(225, 39)
        Me.OKBTN.TabIndex = 1
        Me.OKBTN.Text = "ادامه"
        Me.OKBTN.UseVisualStyleBackColor = True
        '
        'OldServerNameBox
        '
        Me.OldServerNameBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OldServerNameBox.EnterMoveNextControl = True
        Me.OldServerNameBox.Location = New System.Drawing.Point(24, 71)
        Me.OldServerNameBox.Name = "OldServerNameBox"
        Me.OldServerNameBox.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OldServerNameBox.Properties.Appearance.Options.UseBackColor = True
        Me.OldServerNameBox.Properties.Appearance.Options.UseTextOptions = True
        Me.OldServerNameBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OldServerNameBox.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.OldServerNameBox.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OldServerNameBox.Properties.ReadOnly = True
        Me.OldServerNameBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OldServerNameBox.Size = New System.Drawing.Size(291, 26)
        Me.OldServerNameBox.StyleController = Me.LayoutControl1
        Me.OldServerNameBox.TabIndex = 9
        Me.OldServerNameBox.TabStop = False
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.CancelBtn)
        Me.LayoutControl1.Controls.Add(Me.OKBTN)
        Me.LayoutControl1.Controls.Add(Me.OldServerNameBox)
        Me.LayoutControl1.Controls.Add(Me.RecentConfigBox)
        Me.LayoutControl1.Controls.Add(Me.RemoveFromListBtn)
        Me.LayoutControl1.Controls.Add(Me.OldDatabaseNameBox)
        Me.LayoutControl1.Controls.Add(Me.ConnectionTimeOutTxt)
        Me.LayoutControl1.Controls.Add(Me.ServersBox)
        Me.LayoutControl1.Controls.Add(Me.CompuresBox)
        Me.LayoutControl1.Controls.Add(Me.DatabasesBox)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsView.RightToLeftMirroringApplied = True
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(476, 295)
        Me.LayoutControl1.TabIndex = 3
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'RecentConfigBox
        '
        Me.RecentConfigBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RecentConfigBox.FormattingEnabled = True
        Me.RecentConfigBox.Location = New System.Drawing.Point(24, 202)
        Me.RecentConfigBox.Name = "RecentConfigBox"
        Me.RecentConfigBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RecentConfigBox.Size = New System.Drawing.Size(291, 25)
        Me.RecentConfigBox.TabIndex = 0
        '
        'RemoveFromListBtn
        '
        Me.RemoveFromListBtn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RemoveFromListBtn.Location = New System.Drawing.Point(24, 162)
        Me.RemoveFromListBtn.Name = "RemoveFromListBtn"
        Me.RemoveFromListBtn.Size = New System.Drawing.Size(149, 36)
        Me.RemoveFromListBtn.TabIndex = 1
        Me.RemoveFromListBtn.TabStop = False
        Me.RemoveFromListBtn.Text = "حذف از لیست"
        Me.RemoveFromListBtn.UseVisualStyleBackColor = True
        '
        'OldDatabaseNameBox
        '
        Me.OldDatabaseNameBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OldDatabaseNameBox.EnterMoveNextControl = True
        Me.OldDatabaseNameBox.Location = New System.Drawing.Point(24, 101)
        Me.OldDatabaseNameBox.Name = "OldDatabaseNameBox"
        Me.OldDatabaseNameBox.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.OldDatabaseNameBox.Properties.Appearance.Options.UseBackColor = True
        Me.OldDatabaseNameBox.Properties.Appearance.Options.UseTextOptions = True
        Me.OldDatabaseNameBox.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OldDatabaseNameBox.Properties.AppearanceFocused.Options.UseTextOptions = True
        Me.OldDatabaseNameBox.Properties.AppearanceFocused.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.OldDatabaseNameBox.Properties.ReadOnly = True
        Me.OldDatabaseNameBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OldDatabaseNameBox.Size = New System.Drawing.Size(291, 26)
        Me.OldDatabaseNameBox.StyleController = Me.LayoutControl1
        Me.OldDatabaseNameBox.TabIndex = 9
        Me.OldDatabaseNameBox.TabStop = False
        '
        'ConnectionTimeOutTxt
        '
        Me.ConnectionTimeOutTxt.EditValue = New Decimal(New Integer() {15, 0, 0, 0})
        Me.ConnectionTimeOutTxt.EnterMoveNextControl = True
        Me.ConnectionTimeOutTxt.Location = New System.Drawing.Point(24, 182)
        Me.ConnectionTimeOutTxt.Name = "ConnectionTimeOutTxt"
        Me.ConnectionTimeOutTxt.Properties.Appearance.Options.UseTextOptions = True
        Me.ConnectionTimeOutTxt.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ConnectionTimeOutTxt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.ConnectionTimeOutTxt.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.ConnectionTimeOutTxt.Properties.MinValue = New Decimal(New Integer() {5, 0, 0, 0})
        Me.ConnectionTimeOutTxt.Size = New System.Drawing.Size(291, 46)
        Me.ConnectionTimeOutTxt.StyleController = Me.LayoutControl1
        Me.ConnectionTimeOutTxt.TabIndex = 3
        '
        'CompuresBox
        '
        Me.CompuresBox.FormattingEnabled = True
        Me.CompuresBox.Location = New System.Drawing.Point(24, 92)
        Me.CompuresBox.Name = "CompuresBox"
        Me.CompuresBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CompuresBox.Size = New System.Drawing.Size(291, 25)
        Me.CompuresBox.TabIndex = 0
        '
        'DatabasesBox
        '
        Me.DatabasesBox.FormattingEnabled = True
        Me.DatabasesBox.Location = New System.Drawing.Point(24, 152)
        Me.DatabasesBox.Name = "DatabasesBox"
        Me.DatabasesBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DatabasesBox.Size = New System.Drawing.Size(291, 25)
        Me.DatabasesBox.TabIndex = 2
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TabbedControlGroup1, Me.LayoutControlItem9, Me.LayoutControlItem10})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(476, 295)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.LayoutControlGroup2
        Me.TabbedControlGroup1.SelectedTabPageIndex = 1
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(456, 232)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup3, Me.LayoutControlGroup2})
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.EmptySpaceItem1, Me.EmptySpaceItem2})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(432, 161)
        Me.LayoutControlGroup3.Text = "انتخاب"
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.OldServerNameBox
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(432, 30)
        Me.LayoutControlItem5.Text = "سرور"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(134, 17)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.OldDatabaseNameBox
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(432, 30)
        Me.LayoutControlItem6.Text = "دوره"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(134, 17)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.RemoveFromListBtn
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 91)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(153, 40)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.RecentConfigBox
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 131)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(432, 30)
        Me.LayoutControlItem8.Text = "انتخاب ها"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(134, 17)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 60)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(432, 31)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(153, 91)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(279, 40)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.SimpleLabelItem1})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(432, 161)
        Me.LayoutControlGroup2.Text = "ایجاد"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.ConnectionTimeOutTxt
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 111)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(432, 50)
        Me.LayoutControlItem1.Text = "حداکثر زمان ایجاد ارتباط"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(134, 17)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.DatabasesBox
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 81)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(432, 30)
        Me.LayoutControlItem2.Text = "نام دوره"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(134, 17)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.ServersBox
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 51)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(432, 30)
        Me.LayoutControlItem3.Text = "نام سرور دیتابیس"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(134, 17)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.CompuresBox
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 21)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(432, 30)
        Me.LayoutControlItem4.Text = "نام یا IP کامپیوتر مرکزی"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(134, 17)
        '
        'SimpleLabelItem1
        '
        Me.SimpleLabelItem1.AllowHotTrack = False
        Me.SimpleLabelItem1.Location = New System.Drawing.Point(0, 0)
        Me.SimpleLabelItem1.Name = "SimpleLabelItem1"
        Me.SimpleLabelItem1.Size = New System.Drawing.Size(432, 21)
        Me.SimpleLabelItem1.Text = "(اگر کامپیوتر مرکزی وجود ندارد این گزینه را خالی گذارید)"
        Me.SimpleLabelItem1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.SimpleLabelItem1.TextSize = New System.Drawing.Size(321, 17)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.OKBTN
        Me.LayoutControlItem9.Location = New System.Drawing.Point(227, 232)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(229, 43)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.CancelBtn
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 232)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(227, 43)
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem10.TextVisible = False
        '
        'ServerSelectForm
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(476, 295)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ServerSelectForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "انتخاب سرور"
        Me.TopMost = True
        CType(Me.OldServerNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.OldDatabaseNameBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ConnectionTimeOutTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FormCustomiser1 As FormCustomiser
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ServersBox As System.Windows.Forms.ComboBox
    Friend WithEvents CancelBtn As System.Windows.Forms.Button
    Friend WithEvents OKBTN As System.Windows.Forms.Button
    Friend WithEvents OldServerNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RecentConfigBox As System.Windows.Forms.ComboBox
    Friend WithEvents OldDatabaseNameBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents RemoveFromListBtn As System.Windows.Forms.Button
    Friend WithEvents ConnectionTimeOutTxt As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents DatabasesBox As System.Windows.Forms.ComboBox
    Friend WithEvents CompuresBox As System.Windows.Forms.ComboBox
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem1 As DevExpress.XtraLayout.SimpleLabelItem
End Class
