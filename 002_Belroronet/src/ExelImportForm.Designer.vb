<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ExelImportForm
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExelImportForm))
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.TypeCMB = New DevExpress.XtraEditors.LookUpEdit()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SaveBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.cancelbtn = New DevExpress.XtraEditors.SimpleButton()
        Me.OpenFileDialogBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.FileAdressTXT = New DevExpress.XtraEditors.TextEdit()
        Me.ProgressBar1 = New DevExpress.XtraEditors.ProgressBarControl()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.OrderAlarmLbl = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.FirstRowAlarmLbl = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.ObjectMessageLbl = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.TypeLay = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.ShowErrorCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.TypeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileAdressTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ProgressBar1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OrderAlarmLbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FirstRowAlarmLbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ObjectMessageLbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TypeLay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ShowErrorCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = My.Resources.Resources.excel
        Me.PictureEdit1.Location = New System.Drawing.Point(12, 12)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.[Auto]
        Me.PictureEdit1.Size = New System.Drawing.Size(148, 159)
        Me.PictureEdit1.StyleController = Me.MainLayout
        Me.PictureEdit1.TabIndex = 11
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.ShowErrorCHK)
        Me.MainLayout.Controls.Add(Me.TypeCMB)
        Me.MainLayout.Controls.Add(Me.GridControl1)
        Me.MainLayout.Controls.Add(Me.SaveBtn)
        Me.MainLayout.Controls.Add(Me.cancelbtn)
        Me.MainLayout.Controls.Add(Me.OpenFileDialogBtn)
        Me.MainLayout.Controls.Add(Me.FileAdressTXT)
        Me.MainLayout.Controls.Add(Me.ProgressBar1)
        Me.MainLayout.Controls.Add(Me.PictureEdit1)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(704, 513)
        Me.MainLayout.TabIndex = 12
        Me.MainLayout.Text = "LayoutControl1"
        '
        'TypeCMB
        '
        Me.TypeCMB.EnterMoveNextControl = True
        Me.TypeCMB.Location = New System.Drawing.Point(270, 86)
        Me.TypeCMB.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.TypeCMB.Name = "TypeCMB"
        Me.TypeCMB.Properties.Appearance.Options.UseTextOptions = True
        Me.TypeCMB.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TypeCMB.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.TypeCMB.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.TypeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TypeCMB.Properties.NullText = ""
        Me.TypeCMB.Size = New System.Drawing.Size(358, 22)
        Me.TypeCMB.StyleController = Me.MainLayout
        Me.TypeCMB.TabIndex = 13
        '
        'GridControl1
        '
        Me.GridControl1.Location = New System.Drawing.Point(12, 185)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(680, 238)
        Me.GridControl1.TabIndex = 17
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        '
        'SaveBtn
        '
        Me.SaveBtn.ImageOptions.Image = CType(resources.GetObject("SaveBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.SaveBtn.Location = New System.Drawing.Point(12, 461)
        Me.SaveBtn.MinimumSize = New System.Drawing.Size(0, 40)
        Me.SaveBtn.Name = "SaveBtn"
        Me.SaveBtn.Size = New System.Drawing.Size(338, 40)
        Me.SaveBtn.StyleController = Me.MainLayout
        Me.SaveBtn.TabIndex = 16
        Me.SaveBtn.Text = "ذخیره"
        '
        'cancelbtn
        '
        Me.cancelbtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cancelbtn.ImageOptions.Image = CType(resources.GetObject("cancelbtn.ImageOptions.Image"), System.Drawing.Image)
        Me.cancelbtn.Location = New System.Drawing.Point(354, 461)
        Me.cancelbtn.MinimumSize = New System.Drawing.Size(0, 40)
        Me.cancelbtn.Name = "cancelbtn"
        Me.cancelbtn.Size = New System.Drawing.Size(338, 40)
        Me.cancelbtn.StyleController = Me.MainLayout
        Me.cancelbtn.TabIndex = 15
        Me.cancelbtn.Text = "انصراف"
        '
        'OpenFileDialogBtn
        '
        Me.OpenFileDialogBtn.ImageOptions.Image = CType(resources.GetObject("OpenFileDialogBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.OpenFileDialogBtn.Location = New System.Drawing.Point(164, 12)
        Me.OpenFileDialogBtn.MinimumSize = New System.Drawing.Size(0, 30)
        Me.OpenFileDialogBtn.Name = "OpenFileDialogBtn"
        Me.OpenFileDialogBtn.Size = New System.Drawing.Size(528, 36)
        Me.OpenFileDialogBtn.StyleController = Me.MainLayout
        Me.OpenFileDialogBtn.TabIndex = 14
        Me.OpenFileDialogBtn.Text = "انتخاب فایل اکسل"
        '
        'FileAdressTXT
        '
        Me.FileAdressTXT.Location = New System.Drawing.Point(164, 52)
        Me.FileAdressTXT.MinimumSize = New System.Drawing.Size(0, 30)
        Me.FileAdressTXT.Name = "FileAdressTXT"
        Me.FileAdressTXT.Size = New System.Drawing.Size(528, 30)
        Me.FileAdressTXT.StyleController = Me.MainLayout
        Me.FileAdressTXT.TabIndex = 13
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 427)
        Me.ProgressBar1.MinimumSize = New System.Drawing.Size(0, 30)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Properties.ShowTitle = True
        Me.ProgressBar1.Size = New System.Drawing.Size(680, 30)
        Me.ProgressBar1.StyleController = Me.MainLayout
        Me.ProgressBar1.TabIndex = 12
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem7, Me.LayoutControlItem2, Me.LayoutControlItem6, Me.LayoutControlItem5, Me.LayoutControlItem4, Me.LayoutControlItem3, Me.OrderAlarmLbl, Me.FirstRowAlarmLbl, Me.ObjectMessageLbl, Me.EmptySpaceItem1, Me.TypeLay, Me.LayoutControlItem8})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(704, 513)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.PictureEdit1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(24, 24)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(152, 163)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.GridControl1
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 173)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(684, 242)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.ProgressBar1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 415)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(684, 34)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.SaveBtn
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 449)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(342, 44)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.cancelbtn
        Me.LayoutControlItem5.Location = New System.Drawing.Point(342, 449)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(342, 44)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.OpenFileDialogBtn
        Me.LayoutControlItem4.Location = New System.Drawing.Point(152, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(532, 40)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.FileAdressTXT
        Me.LayoutControlItem3.Location = New System.Drawing.Point(152, 40)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(532, 34)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'OrderAlarmLbl
        '
        Me.OrderAlarmLbl.AllowHotTrack = False
        Me.OrderAlarmLbl.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.OrderAlarmLbl.AppearanceItemCaption.Options.UseForeColor = True
        Me.OrderAlarmLbl.Location = New System.Drawing.Point(152, 100)
        Me.OrderAlarmLbl.Name = "OrderAlarmLbl"
        Me.OrderAlarmLbl.Size = New System.Drawing.Size(532, 21)
        Me.OrderAlarmLbl.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.OrderAlarmLbl.TextSize = New System.Drawing.Size(127, 17)
        '
        'FirstRowAlarmLbl
        '
        Me.FirstRowAlarmLbl.AllowHotTrack = False
        Me.FirstRowAlarmLbl.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.FirstRowAlarmLbl.AppearanceItemCaption.Options.UseForeColor = True
        Me.FirstRowAlarmLbl.Location = New System.Drawing.Point(152, 121)
        Me.FirstRowAlarmLbl.Name = "FirstRowAlarmLbl"
        Me.FirstRowAlarmLbl.Size = New System.Drawing.Size(532, 21)
        Me.FirstRowAlarmLbl.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.FirstRowAlarmLbl.TextSize = New System.Drawing.Size(144, 17)
        '
        'ObjectMessageLbl
        '
        Me.ObjectMessageLbl.AllowHotTrack = False
        Me.ObjectMessageLbl.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.ObjectMessageLbl.AppearanceItemCaption.Options.UseForeColor = True
        Me.ObjectMessageLbl.Location = New System.Drawing.Point(152, 142)
        Me.ObjectMessageLbl.Name = "ObjectMessageLbl"
        Me.ObjectMessageLbl.Size = New System.Drawing.Size(532, 21)
        Me.ObjectMessageLbl.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.ObjectMessageLbl.TextSize = New System.Drawing.Size(152, 17)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 163)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(684, 10)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'TypeLay
        '
        Me.TypeLay.Control = Me.TypeCMB
        Me.TypeLay.Location = New System.Drawing.Point(258, 74)
        Me.TypeLay.Name = "TypeLay"
        Me.TypeLay.Size = New System.Drawing.Size(426, 26)
        Me.TypeLay.Text = "نحوه شناسایی"
        Me.TypeLay.TextSize = New System.Drawing.Size(61, 17)
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'ShowErrorCHK
        '
        Me.ShowErrorCHK.EditValue = True
        Me.ShowErrorCHK.Location = New System.Drawing.Point(164, 86)
        Me.ShowErrorCHK.Name = "ShowErrorCHK"
        Me.ShowErrorCHK.Properties.Caption = "نمایش خطا"
        Me.ShowErrorCHK.Size = New System.Drawing.Size(102, 21)
        Me.ShowErrorCHK.StyleController = Me.MainLayout
        Me.ShowErrorCHK.TabIndex = 18
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.ShowErrorCHK
        Me.LayoutControlItem8.Location = New System.Drawing.Point(152, 74)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(106, 26)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'ExelImportForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cancelbtn
        Me.ClientSize = New System.Drawing.Size(704, 513)
        Me.Controls.Add(Me.MainLayout)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ExelImportForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.RightToLeftLayout = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ExelImportForm"
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.TypeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileAdressTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ProgressBar1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OrderAlarmLbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FirstRowAlarmLbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ObjectMessageLbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TypeLay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ShowErrorCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ProgressBar1 As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents FileAdressTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents OpenFileDialogBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cancelbtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents SaveBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents OrderAlarmLbl As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents FirstRowAlarmLbl As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents ObjectMessageLbl As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents TypeCMB As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents TypeLay As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ShowErrorCHK As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
End Class
