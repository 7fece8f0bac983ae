<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiltersManagerForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FiltersManagerForm))
        Me.DeleteBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FilterList = New System.Windows.Forms.ListView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ReturnBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.ImportBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.RenameBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.ExportBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SelectBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveCurrentFilter = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DeleteBtn
        '
        Me.DeleteBtn.ImageOptions.Image = My.Resources.Resources.DeleteHS1
        resources.ApplyResources(Me.DeleteBtn, "DeleteBtn")
        Me.DeleteBtn.Name = "DeleteBtn"
        Me.DeleteBtn.StyleController = Me.MainLayout
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.Label1)
        Me.MainLayout.Controls.Add(Me.FilterList)
        Me.MainLayout.Controls.Add(Me.ReturnBtn)
        Me.MainLayout.Controls.Add(Me.ImportBtn)
        Me.MainLayout.Controls.Add(Me.RenameBtn)
        Me.MainLayout.Controls.Add(Me.ExportBtn)
        Me.MainLayout.Controls.Add(Me.SelectBtn)
        Me.MainLayout.Controls.Add(Me.SaveCurrentFilter)
        Me.MainLayout.Controls.Add(Me.DeleteBtn)
        resources.ApplyResources(Me.MainLayout, "MainLayout")
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'FilterList
        '
        Me.FilterList.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.FilterList.FullRowSelect = True
        Me.FilterList.GridLines = True
        Me.FilterList.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {CType(resources.GetObject("FilterList.Groups"), System.Windows.Forms.ListViewGroup)})
        Me.FilterList.HideSelection = False
        Me.FilterList.LargeImageList = Me.ImageList1
        resources.ApplyResources(Me.FilterList, "FilterList")
        Me.FilterList.MultiSelect = False
        Me.FilterList.Name = "FilterList"
        Me.FilterList.SmallImageList = Me.ImageList1
        Me.FilterList.StateImageList = Me.ImageList1
        Me.FilterList.UseCompatibleStateImageBehavior = False
        Me.FilterList.View = System.Windows.Forms.View.List
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "FormRunHS-rev.png")
        '
        'ReturnBtn
        '
        Me.ReturnBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ReturnBtn.ImageOptions.Image = My.Resources.Resources.RestartHS
        resources.ApplyResources(Me.ReturnBtn, "ReturnBtn")
        Me.ReturnBtn.Name = "ReturnBtn"
        Me.ReturnBtn.StyleController = Me.MainLayout
        '
        'ImportBtn
        '
        Me.ImportBtn.ImageOptions.Image = My.Resources.Resources.OpenSelectedItemHS
        resources.ApplyResources(Me.ImportBtn, "ImportBtn")
        Me.ImportBtn.Name = "ImportBtn"
        Me.ImportBtn.StyleController = Me.MainLayout
        '
        'RenameBtn
        '
        resources.ApplyResources(Me.RenameBtn, "RenameBtn")
        Me.RenameBtn.Name = "RenameBtn"
        Me.RenameBtn.StyleController = Me.MainLayout
        '
        'ExportBtn
        '
        Me.ExportBtn.ImageOptions.Image = My.Resources.Resources.saveHS
        resources.ApplyResources(Me.ExportBtn, "ExportBtn")
        Me.ExportBtn.Name = "ExportBtn"
        Me.ExportBtn.StyleController = Me.MainLayout
        '
        'SelectBtn
        '
        Me.SelectBtn.ImageOptions.Image = My.Resources.Resources.CheckMark
        resources.ApplyResources(Me.SelectBtn, "SelectBtn")
        Me.SelectBtn.Name = "SelectBtn"
        Me.SelectBtn.StyleController = Me.MainLayout
        '
        'SaveCurrentFilter
        '
        Me.SaveCurrentFilter.ImageOptions.Image = My.Resources.Resources.SaveFormDesignHS
        resources.ApplyResources(Me.SaveCurrentFilter, "SaveCurrentFilter")
        Me.SaveCurrentFilter.Name = "SaveCurrentFilter"
        Me.SaveCurrentFilter.StyleController = Me.MainLayout
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.EmptySpaceItem1, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(421, 414)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.SelectBtn
        Me.LayoutControlItem1.Location = New System.Drawing.Point(232, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(169, 31)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(232, 217)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(169, 177)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.SaveCurrentFilter
        Me.LayoutControlItem2.Location = New System.Drawing.Point(232, 31)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(169, 31)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.RenameBtn
        Me.LayoutControlItem3.Location = New System.Drawing.Point(232, 62)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(169, 31)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.DeleteBtn
        Me.LayoutControlItem4.Location = New System.Drawing.Point(232, 93)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(169, 31)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.ExportBtn
        Me.LayoutControlItem5.Location = New System.Drawing.Point(232, 124)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(169, 31)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.ImportBtn
        Me.LayoutControlItem6.Location = New System.Drawing.Point(232, 155)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(169, 31)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.ReturnBtn
        Me.LayoutControlItem7.Location = New System.Drawing.Point(232, 186)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(169, 31)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.FilterList
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 53)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(232, 341)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.Label1
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(232, 53)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'FiltersManagerForm
        '
        Me.Appearance.Options.UseFont = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.ReturnBtn
        Me.Controls.Add(Me.MainLayout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FiltersManagerForm"
        Me.ShowIcon = False
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DeleteBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ReturnBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents FilterList As ListView
    Friend WithEvents Label1 As Label
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents ImportBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ExportBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents RenameBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveCurrentFilter As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SelectBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
End Class
