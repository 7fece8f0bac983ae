<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DashboardLayoutManagerForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DashboardLayoutManagerForm))
        Me.DeleteBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.ExportBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.ImportBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.ReturnBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.EditBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.LayoutList = New System.Windows.Forms.ListView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.UseCurrentDBCHK = New DevExpress.XtraEditors.CheckEdit()
        Me.RenameBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.UseCurrentDBCHK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DeleteBtn
        '
        Me.DeleteBtn.ImageOptions.Image = My.Resources.DeleteHS1
        resources.ApplyResources(Me.DeleteBtn, "DeleteBtn")
        Me.DeleteBtn.Name = "DeleteBtn"
        '
        'ExportBtn
        '
        Me.ExportBtn.ImageOptions.Image = My.Resources.saveHS
        resources.ApplyResources(Me.ExportBtn, "ExportBtn")
        Me.ExportBtn.Name = "ExportBtn"
        '
        'ImportBtn
        '
        Me.ImportBtn.ImageOptions.Image = My.Resources.OpenSelectedItemHS
        resources.ApplyResources(Me.ImportBtn, "ImportBtn")
        Me.ImportBtn.Name = "ImportBtn"
        '
        'ReturnBtn
        '
        Me.ReturnBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ReturnBtn.ImageOptions.Image = My.Resources.RestartHS
        resources.ApplyResources(Me.ReturnBtn, "ReturnBtn")
        Me.ReturnBtn.Name = "ReturnBtn"
        '
        'EditBtn
        '
        Me.EditBtn.ImageOptions.Image = My.Resources.EditInformationHS
        resources.ApplyResources(Me.EditBtn, "EditBtn")
        Me.EditBtn.Name = "EditBtn"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "FormRunHS-rev.png")
        '
        'LayoutList
        '
        Me.LayoutList.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LayoutList.FullRowSelect = True
        Me.LayoutList.GridLines = True
        Me.LayoutList.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {CType(resources.GetObject("LayoutList.Groups"), System.Windows.Forms.ListViewGroup)})
        Me.LayoutList.HideSelection = False
        Me.LayoutList.LargeImageList = Me.ImageList1
        resources.ApplyResources(Me.LayoutList, "LayoutList")
        Me.LayoutList.MultiSelect = False
        Me.LayoutList.Name = "LayoutList"
        Me.LayoutList.SmallImageList = Me.ImageList1
        Me.LayoutList.StateImageList = Me.ImageList1
        Me.LayoutList.UseCompatibleStateImageBehavior = False
        Me.LayoutList.View = System.Windows.Forms.View.List
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'UseCurrentDBCHK
        '
        resources.ApplyResources(Me.UseCurrentDBCHK, "UseCurrentDBCHK")
        Me.UseCurrentDBCHK.Name = "UseCurrentDBCHK"
        Me.UseCurrentDBCHK.Properties.Caption = resources.GetString("UseCurrentDBCHK.Properties.Caption")
        '
        'RenameBtn
        '
        resources.ApplyResources(Me.RenameBtn, "RenameBtn")
        Me.RenameBtn.Name = "RenameBtn"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'DashboardLayoutManagerForm
        '
        Me.Appearance.Options.UseFont = True
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.ReturnBtn
        Me.Controls.Add(Me.UseCurrentDBCHK)
        Me.Controls.Add(Me.ReturnBtn)
        Me.Controls.Add(Me.EditBtn)
        Me.Controls.Add(Me.RenameBtn)
        Me.Controls.Add(Me.DeleteBtn)
        Me.Controls.Add(Me.ImportBtn)
        Me.Controls.Add(Me.ExportBtn)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LayoutList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DashboardLayoutManagerForm"
        Me.ShowIcon = False
        CType(Me.UseCurrentDBCHK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DeleteBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ExportBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImportBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ReturnBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents EditBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents LayoutList As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents UseCurrentDBCHK As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents RenameBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
