<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CategoryGoodsForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CategoryGoodsForm))
        Dim ConditionValidationRule1 As DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule = New DevExpress.XtraEditors.DXErrorProvider.ConditionValidationRule()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem1 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.DeleteBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.EditBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.Savebtn = New DevExpress.XtraEditors.SimpleButton()
        Me.TitleTXT = New DevExpress.XtraEditors.TextEdit()
        Me.CategoryPE = New DevExpress.XtraEditors.PictureEdit()
        Me.CategoryTreeList = New DevExpress.XtraTreeList.TreeList()
        Me.TreeListColumn1 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.CategoryCMB = New DevExpress.XtraEditors.TreeListLookUpEdit()
        Me.TreeListLookUpEdit1TreeList = New DevExpress.XtraTreeList.TreeList()
        Me.TreeListColumn2 = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.CategoryValidation = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
        Me.SimpleLabelItem1 = New DevExpress.XtraLayout.SimpleLabelItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.TitleTXT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryPE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryTreeList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TreeListLookUpEdit1TreeList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CategoryValidation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.DeleteBTN)
        Me.MainLayout.Controls.Add(Me.EditBTN)
        Me.MainLayout.Controls.Add(Me.Savebtn)
        Me.MainLayout.Controls.Add(Me.TitleTXT)
        Me.MainLayout.Controls.Add(Me.CategoryPE)
        Me.MainLayout.Controls.Add(Me.CategoryTreeList)
        Me.MainLayout.Controls.Add(Me.CategoryCMB)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(494, 454)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'DeleteBTN
        '
        Me.DeleteBTN.ImageOptions.Image = CType(resources.GetObject("DeleteBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.DeleteBTN.Location = New System.Drawing.Point(216, 194)
        Me.DeleteBTN.Name = "DeleteBTN"
        Me.DeleteBTN.Size = New System.Drawing.Size(266, 36)
        Me.DeleteBTN.StyleController = Me.MainLayout
        Me.DeleteBTN.TabIndex = 10
        Me.DeleteBTN.Text = "حذف"
        '
        'EditBTN
        '
        Me.EditBTN.ImageOptions.Image = CType(resources.GetObject("EditBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.EditBTN.Location = New System.Drawing.Point(216, 154)
        Me.EditBTN.Name = "EditBTN"
        Me.EditBTN.Size = New System.Drawing.Size(266, 36)
        Me.EditBTN.StyleController = Me.MainLayout
        Me.EditBTN.TabIndex = 9
        Me.EditBTN.Text = "ویرایش"
        '
        'Savebtn
        '
        Me.Savebtn.ImageOptions.Image = CType(resources.GetObject("Savebtn.ImageOptions.Image"), System.Drawing.Image)
        Me.Savebtn.Location = New System.Drawing.Point(216, 114)
        Me.Savebtn.Name = "Savebtn"
        Me.Savebtn.Size = New System.Drawing.Size(266, 36)
        Me.Savebtn.StyleController = Me.MainLayout
        Me.Savebtn.TabIndex = 8
        Me.Savebtn.Text = "جدید"
        '
        'TitleTXT
        '
        Me.TitleTXT.Location = New System.Drawing.Point(216, 78)
        Me.TitleTXT.Name = "TitleTXT"
        Me.TitleTXT.Size = New System.Drawing.Size(266, 22)
        Me.TitleTXT.StyleController = Me.MainLayout
        Me.TitleTXT.TabIndex = 7
        ConditionValidationRule1.ConditionOperator = DevExpress.XtraEditors.DXErrorProvider.ConditionOperator.IsNotBlank
        ConditionValidationRule1.ErrorText = "عنوان دسته بندی را وارد کنید"
        Me.CategoryValidation.SetValidationRule(Me.TitleTXT, ConditionValidationRule1)
        '
        'CategoryPE
        '
        Me.CategoryPE.Location = New System.Drawing.Point(12, 32)
        Me.CategoryPE.MaximumSize = New System.Drawing.Size(400, 400)
        Me.CategoryPE.MinimumSize = New System.Drawing.Size(100, 100)
        Me.CategoryPE.Name = "CategoryPE"
        Me.CategoryPE.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.[False]
        Me.CategoryPE.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Stretch
        Me.CategoryPE.Size = New System.Drawing.Size(200, 198)
        Me.CategoryPE.StyleController = Me.MainLayout
        ToolTipTitleItem1.Text = "اندازه تصویر"
        ToolTipItem1.LeftIndent = 6
        ToolTipItem1.Text = "نوع تصویر می بایست حتما بصورت مربع باشد و اندازه آن حداکثر می تواند 400 * 400 پی" &
    "کسل باشد"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        SuperToolTip1.Items.Add(ToolTipItem1)
        Me.CategoryPE.SuperTip = SuperToolTip1
        Me.CategoryPE.TabIndex = 6
        '
        'CategoryTreeList
        '
        Me.CategoryTreeList.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TreeListColumn1})
        Me.CategoryTreeList.Location = New System.Drawing.Point(12, 234)
        Me.CategoryTreeList.Name = "CategoryTreeList"
        Me.CategoryTreeList.ParentFieldName = "PID"
        Me.CategoryTreeList.Size = New System.Drawing.Size(470, 187)
        Me.CategoryTreeList.TabIndex = 5
        '
        'TreeListColumn1
        '
        Me.TreeListColumn1.Caption = "عنوان"
        Me.TreeListColumn1.FieldName = "Title"
        Me.TreeListColumn1.Name = "TreeListColumn1"
        Me.TreeListColumn1.OptionsColumn.AllowEdit = False
        Me.TreeListColumn1.OptionsColumn.AllowFocus = False
        Me.TreeListColumn1.Visible = True
        Me.TreeListColumn1.VisibleIndex = 0
        '
        'CategoryCMB
        '
        Me.CategoryCMB.Location = New System.Drawing.Point(216, 32)
        Me.CategoryCMB.Name = "CategoryCMB"
        Me.CategoryCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CategoryCMB.Properties.DisplayMember = "Title"
        Me.CategoryCMB.Properties.TreeList = Me.TreeListLookUpEdit1TreeList
        Me.CategoryCMB.Properties.ValueMember = "ID"
        Me.CategoryCMB.Size = New System.Drawing.Size(266, 22)
        Me.CategoryCMB.StyleController = Me.MainLayout
        Me.CategoryCMB.TabIndex = 4
        '
        'TreeListLookUpEdit1TreeList
        '
        Me.TreeListLookUpEdit1TreeList.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.TreeListColumn2})
        Me.TreeListLookUpEdit1TreeList.Location = New System.Drawing.Point(0, 0)
        Me.TreeListLookUpEdit1TreeList.Name = "TreeListLookUpEdit1TreeList"
        Me.TreeListLookUpEdit1TreeList.OptionsView.ShowIndentAsRowStyle = True
        Me.TreeListLookUpEdit1TreeList.ParentFieldName = "PID"
        Me.TreeListLookUpEdit1TreeList.Size = New System.Drawing.Size(400, 200)
        Me.TreeListLookUpEdit1TreeList.TabIndex = 0
        '
        'TreeListColumn2
        '
        Me.TreeListColumn2.Caption = "عنوان"
        Me.TreeListColumn2.FieldName = "Title"
        Me.TreeListColumn2.Name = "TreeListColumn2"
        Me.TreeListColumn2.Visible = True
        Me.TreeListColumn2.VisibleIndex = 0
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.EmptySpaceItem1, Me.LayoutControlItem4, Me.LayoutControlItem6, Me.LayoutControlItem5, Me.LayoutControlItem7, Me.SimpleLabelItem1})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(494, 454)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.CategoryCMB
        Me.LayoutControlItem1.Location = New System.Drawing.Point(204, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(270, 46)
        Me.LayoutControlItem1.Text = "دسته بندی"
        Me.LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Right
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(67, 17)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.CategoryTreeList
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 222)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(474, 191)
        Me.LayoutControlItem2.Text = "لیست"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.CategoryPE
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(204, 222)
        Me.LayoutControlItem3.Text = "تصویر"
        Me.LayoutControlItem3.TextLocation = DevExpress.Utils.Locations.Right
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(67, 17)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(204, 92)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(270, 10)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.TitleTXT
        Me.LayoutControlItem4.Location = New System.Drawing.Point(204, 46)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(270, 46)
        Me.LayoutControlItem4.Text = "عنوان"
        Me.LayoutControlItem4.TextLocation = DevExpress.Utils.Locations.Right
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(67, 17)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.EditBTN
        Me.LayoutControlItem6.Location = New System.Drawing.Point(204, 142)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(270, 40)
        Me.LayoutControlItem6.Text = "ویرایش"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.Savebtn
        Me.LayoutControlItem5.Location = New System.Drawing.Point(204, 102)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(270, 40)
        Me.LayoutControlItem5.Text = "جدید"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.DeleteBTN
        Me.LayoutControlItem7.Location = New System.Drawing.Point(204, 182)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(270, 40)
        Me.LayoutControlItem7.Text = "حذف"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'SimpleLabelItem1
        '
        Me.SimpleLabelItem1.AllowHotTrack = False
        Me.SimpleLabelItem1.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.SimpleLabelItem1.AppearanceItemCaption.Options.UseForeColor = True
        Me.SimpleLabelItem1.Location = New System.Drawing.Point(0, 413)
        Me.SimpleLabelItem1.Name = "SimpleLabelItem1"
        Me.SimpleLabelItem1.Size = New System.Drawing.Size(474, 21)
        Me.SimpleLabelItem1.Text = "توجه : امکان تعریف بیش از چهار سطح جهت دسته بندی کالا وجود ندارد"
        Me.SimpleLabelItem1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.SimpleLabelItem1.TextSize = New System.Drawing.Size(411, 17)
        '
        'CategoryGoodsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 454)
        Me.Controls.Add(Me.MainLayout)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CategoryGoodsForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "دسته بندی کالا"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.TitleTXT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryPE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryTreeList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TreeListLookUpEdit1TreeList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CategoryValidation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents Savebtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TitleTXT As DevExpress.XtraEditors.TextEdit
    Friend WithEvents CategoryPE As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents CategoryTreeList As DevExpress.XtraTreeList.TreeList
    Friend WithEvents CategoryCMB As DevExpress.XtraEditors.TreeListLookUpEdit
    Friend WithEvents TreeListLookUpEdit1TreeList As DevExpress.XtraTreeList.TreeList
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EditBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents CategoryValidation As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
    Friend WithEvents TreeListColumn1 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents TreeListColumn2 As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents DeleteBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem1 As DevExpress.XtraLayout.SimpleLabelItem
End Class
