<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AttachDetachFrm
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
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.DataPathTxt = New DevExpress.XtraEditors.ButtonEdit()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.AttachBtn = New System.Windows.Forms.Button()
        Me.AttachServerNameBox = New System.Windows.Forms.ComboBox()
        Me.AttachDatabaseTxt = New DevExpress.XtraEditors.TextEdit()
        Me.DetachBtn = New System.Windows.Forms.Button()
        Me.DetachDBNameBox = New System.Windows.Forms.ComboBox()
        Me.DetachPathTxt = New DevExpress.XtraEditors.ButtonEdit()
        Me.DetachServerBox = New System.Windows.Forms.ComboBox()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.TabbedControlGroup1 = New DevExpress.XtraLayout.TabbedControlGroup()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem2 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.SimpleLabelItem3 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem1 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.DataPathTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.AttachDatabaseTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DetachPathTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'DataPathTxt
        '
        Me.DataPathTxt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataPathTxt.EnterMoveNextControl = True
        Me.DataPathTxt.Location = New System.Drawing.Point(24, 113)
        Me.DataPathTxt.Name = "DataPathTxt"
        EditorButtonImageOptions1.EnableTransparency = False
        Me.DataPathTxt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, True, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.DataPathTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DataPathTxt.Size = New System.Drawing.Size(315, 26)
        Me.DataPathTxt.StyleController = Me.MainLayout
        Me.DataPathTxt.TabIndex = 0
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.DataPathTxt)
        Me.MainLayout.Controls.Add(Me.AttachBtn)
        Me.MainLayout.Controls.Add(Me.AttachServerNameBox)
        Me.MainLayout.Controls.Add(Me.AttachDatabaseTxt)
        Me.MainLayout.Controls.Add(Me.DetachBtn)
        Me.MainLayout.Controls.Add(Me.DetachDBNameBox)
        Me.MainLayout.Controls.Add(Me.DetachPathTxt)
        Me.MainLayout.Controls.Add(Me.DetachServerBox)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(612, 330)
        Me.MainLayout.TabIndex = 2
        Me.MainLayout.Text = "LayoutControl1"
        '
        'AttachBtn
        '
        Me.AttachBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AttachBtn.Location = New System.Drawing.Point(24, 263)
        Me.AttachBtn.Name = "AttachBtn"
        Me.AttachBtn.Size = New System.Drawing.Size(564, 43)
        Me.AttachBtn.TabIndex = 3
        Me.AttachBtn.Text = "اتصال دیتا بیس"
        Me.AttachBtn.UseVisualStyleBackColor = True
        '
        'AttachServerNameBox
        '
        Me.AttachServerNameBox.FormattingEnabled = True
        Me.AttachServerNameBox.Location = New System.Drawing.Point(24, 143)
        Me.AttachServerNameBox.Name = "AttachServerNameBox"
        Me.AttachServerNameBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AttachServerNameBox.Size = New System.Drawing.Size(315, 25)
        Me.AttachServerNameBox.TabIndex = 1
        '
        'AttachDatabaseTxt
        '
        Me.AttachDatabaseTxt.Location = New System.Drawing.Point(24, 173)
        Me.AttachDatabaseTxt.Name = "AttachDatabaseTxt"
        Me.AttachDatabaseTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.AttachDatabaseTxt.Size = New System.Drawing.Size(315, 26)
        Me.AttachDatabaseTxt.StyleController = Me.MainLayout
        Me.AttachDatabaseTxt.TabIndex = 2
        '
        'DetachBtn
        '
        Me.DetachBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetachBtn.Location = New System.Drawing.Point(24, 262)
        Me.DetachBtn.Name = "DetachBtn"
        Me.DetachBtn.Size = New System.Drawing.Size(564, 44)
        Me.DetachBtn.TabIndex = 3
        Me.DetachBtn.Text = "جداکردن دیتابیس"
        Me.DetachBtn.UseVisualStyleBackColor = True
        '
        'DetachDBNameBox
        '
        Me.DetachDBNameBox.FormattingEnabled = True
        Me.DetachDBNameBox.Location = New System.Drawing.Point(24, 152)
        Me.DetachDBNameBox.Name = "DetachDBNameBox"
        Me.DetachDBNameBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetachDBNameBox.Size = New System.Drawing.Size(315, 25)
        Me.DetachDBNameBox.TabIndex = 2
        '
        'DetachPathTxt
        '
        Me.DetachPathTxt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DetachPathTxt.EnterMoveNextControl = True
        Me.DetachPathTxt.Location = New System.Drawing.Point(24, 92)
        Me.DetachPathTxt.Name = "DetachPathTxt"
        EditorButtonImageOptions2.EnableTransparency = False
        Me.DetachPathTxt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "?", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.DetachPathTxt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetachPathTxt.Size = New System.Drawing.Size(315, 26)
        Me.DetachPathTxt.StyleController = Me.MainLayout
        Me.DetachPathTxt.TabIndex = 14
        '
        'DetachServerBox
        '
        Me.DetachServerBox.FormattingEnabled = True
        Me.DetachServerBox.Location = New System.Drawing.Point(24, 122)
        Me.DetachServerBox.Name = "DetachServerBox"
        Me.DetachServerBox.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DetachServerBox.Size = New System.Drawing.Size(315, 25)
        Me.DetachServerBox.TabIndex = 1
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.TabbedControlGroup1})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(612, 330)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'TabbedControlGroup1
        '
        Me.TabbedControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.TabbedControlGroup1.Name = "TabbedControlGroup1"
        Me.TabbedControlGroup1.SelectedTabPage = Me.LayoutControlGroup2
        Me.TabbedControlGroup1.SelectedTabPageIndex = 0
        Me.TabbedControlGroup1.Size = New System.Drawing.Size(592, 310)
        Me.TabbedControlGroup1.TabPages.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup2, Me.LayoutControlGroup3})
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.SimpleLabelItem2, Me.SimpleLabelItem3})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(568, 239)
        Me.LayoutControlGroup2.Text = "اتصال دیتا بیس"
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 132)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(568, 60)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.DataPathTxt
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 42)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(568, 30)
        Me.LayoutControlItem5.Text = "مسیر فایل دیتا بیس"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(246, 17)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.AttachServerNameBox
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 72)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(568, 30)
        Me.LayoutControlItem6.Text = "اسم سرور"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(246, 17)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.AttachDatabaseTxt
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 102)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(568, 30)
        Me.LayoutControlItem7.Text = "اسم دوره"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(246, 17)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.AttachBtn
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 192)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(568, 47)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'SimpleLabelItem2
        '
        Me.SimpleLabelItem2.AllowHotTrack = False
        Me.SimpleLabelItem2.Location = New System.Drawing.Point(0, 0)
        Me.SimpleLabelItem2.Name = "SimpleLabelItem2"
        Me.SimpleLabelItem2.Size = New System.Drawing.Size(568, 21)
        Me.SimpleLabelItem2.Text = "برای استفاده از فایل دوره جدید و یا ارتباط با برنامه مهر دیگر از این قسمت استفاده " &
    "می نمایید . "
        Me.SimpleLabelItem2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.SimpleLabelItem2.TextSize = New System.Drawing.Size(543, 17)
        '
        'SimpleLabelItem3
        '
        Me.SimpleLabelItem3.AllowHotTrack = False
        Me.SimpleLabelItem3.Location = New System.Drawing.Point(0, 21)
        Me.SimpleLabelItem3.Name = "SimpleLabelItem3"
        Me.SimpleLabelItem3.Size = New System.Drawing.Size(568, 21)
        Me.SimpleLabelItem3.Text = "برای این عمل بایستی اطلاعات زیر را تکمیل و سپس دکمه اتصال را فشار دهید"
        Me.SimpleLabelItem3.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.SimpleLabelItem3.TextSize = New System.Drawing.Size(447, 17)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem1, Me.SimpleLabelItem1, Me.EmptySpaceItem2})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(568, 239)
        Me.LayoutControlGroup3.Text = "جدا کردن"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.DetachServerBox
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 51)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(568, 30)
        Me.LayoutControlItem2.Text = "اسم سرور"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(246, 17)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.DetachDBNameBox
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 81)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(568, 30)
        Me.LayoutControlItem3.Text = "اسم دوره"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(246, 17)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.DetachBtn
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 191)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(568, 48)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.DetachPathTxt
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 21)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(568, 30)
        Me.LayoutControlItem1.Text = "مسیر فایل دیتا بیس"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(246, 17)
        '
        'SimpleLabelItem1
        '
        Me.SimpleLabelItem1.AllowHotTrack = False
        Me.SimpleLabelItem1.Location = New System.Drawing.Point(0, 0)
        Me.SimpleLabelItem1.Name = "SimpleLabelItem1"
        Me.SimpleLabelItem1.Size = New System.Drawing.Size(568, 21)
        Me.SimpleLabelItem1.Text = "دکمه ؟ را فشار دهید تا مسیر فایل را ببینید"
        Me.SimpleLabelItem1.TextSize = New System.Drawing.Size(246, 17)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 111)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(568, 80)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'AttachDetachFrm
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(612, 330)
        Me.Controls.Add(Me.MainLayout)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AttachDetachFrm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "اتصال / انفصال"
        Me.TopMost = True
        CType(Me.DataPathTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.AttachDatabaseTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DetachPathTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabbedControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FormCustomiser1 As FormCustomiser
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents AttachServerNameBox As ComboBox
    Friend WithEvents AttachBtn As Button
    Friend WithEvents AttachDatabaseTxt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DetachDBNameBox As ComboBox
    Friend WithEvents DetachServerBox As ComboBox
    Friend WithEvents DetachBtn As Button
    Friend WithEvents DataPathTxt As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents DetachPathTxt As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents TabbedControlGroup1 As DevExpress.XtraLayout.TabbedControlGroup
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem2 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents SimpleLabelItem3 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem1 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
End Class
