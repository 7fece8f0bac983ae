<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserDefineDocManagerFrm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UserDefineDocManagerFrm))
        Me.DeleteBtn = New System.Windows.Forms.Button()
        Me.AddBtn = New System.Windows.Forms.Button()
        Me.ReturnBtn = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.List = New System.Windows.Forms.ListView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StructureChk = New System.Windows.Forms.CheckBox()
        Me.CodeBox = New DevExpress.XtraEditors.TextEdit()
        Me.TitleBox = New DevExpress.XtraEditors.TextEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.SaveBtn = New System.Windows.Forms.Button()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        CType(Me.CodeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DeleteBtn
        '
        resources.ApplyResources(Me.DeleteBtn, "DeleteBtn")
        Me.DeleteBtn.Image = My.Resources.Resources.DeleteHS1
        Me.DeleteBtn.Name = "DeleteBtn"
        Me.DeleteBtn.UseVisualStyleBackColor = True
        '
        'AddBtn
        '
        resources.ApplyResources(Me.AddBtn, "AddBtn")
        Me.AddBtn.Name = "AddBtn"
        Me.AddBtn.UseVisualStyleBackColor = True
        '
        'ReturnBtn
        '
        resources.ApplyResources(Me.ReturnBtn, "ReturnBtn")
        Me.ReturnBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ReturnBtn.Image = My.Resources.Resources.RestartHS
        Me.ReturnBtn.Name = "ReturnBtn"
        Me.ReturnBtn.UseVisualStyleBackColor = True
        '
        'SaveFileDialog1
        '
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'List
        '
        resources.ApplyResources(Me.List, "List")
        Me.List.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.List.FullRowSelect = True
        Me.List.GridLines = True
        Me.List.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {CType(resources.GetObject("List.Groups"), System.Windows.Forms.ListViewGroup)})
        Me.List.HideSelection = False
        Me.List.LargeImageList = Me.ImageList1
        Me.List.MultiSelect = False
        Me.List.Name = "List"
        Me.List.SmallImageList = Me.ImageList1
        Me.List.StateImageList = Me.ImageList1
        Me.List.UseCompatibleStateImageBehavior = False
        Me.List.View = System.Windows.Forms.View.List
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'StructureChk
        '
        resources.ApplyResources(Me.StructureChk, "StructureChk")
        Me.StructureChk.Name = "StructureChk"
        Me.StructureChk.UseVisualStyleBackColor = True
        '
        'CodeBox
        '
        resources.ApplyResources(Me.CodeBox, "CodeBox")
        Me.CodeBox.EnterMoveNextControl = True
        Me.CodeBox.Name = "CodeBox"
        Me.CodeBox.Properties.AccessibleDescription = resources.GetString("CodeBox.Properties.AccessibleDescription")
        Me.CodeBox.Properties.AccessibleName = resources.GetString("CodeBox.Properties.AccessibleName")
        Me.CodeBox.Properties.AutoHeight = CType(resources.GetObject("CodeBox.Properties.AutoHeight"), Boolean)
        Me.CodeBox.Properties.Mask.AutoComplete = CType(resources.GetObject("CodeBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.CodeBox.Properties.Mask.BeepOnError = CType(resources.GetObject("CodeBox.Properties.Mask.BeepOnError"), Boolean)
        Me.CodeBox.Properties.Mask.EditMask = resources.GetString("CodeBox.Properties.Mask.EditMask")
        Me.CodeBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("CodeBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.CodeBox.Properties.Mask.MaskType = CType(resources.GetObject("CodeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.CodeBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("CodeBox.Properties.Mask.PlaceHolder"), Char)
        Me.CodeBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("CodeBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.CodeBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("CodeBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.CodeBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("CodeBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.CodeBox.Properties.NullValuePrompt = resources.GetString("CodeBox.Properties.NullValuePrompt")
        Me.CodeBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("CodeBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'TitleBox
        '
        resources.ApplyResources(Me.TitleBox, "TitleBox")
        Me.TitleBox.EnterMoveNextControl = True
        Me.TitleBox.Name = "TitleBox"
        Me.TitleBox.Properties.AccessibleDescription = resources.GetString("TitleBox.Properties.AccessibleDescription")
        Me.TitleBox.Properties.AccessibleName = resources.GetString("TitleBox.Properties.AccessibleName")
        Me.TitleBox.Properties.AppearanceDisabled.FontSizeDelta = CType(resources.GetObject("TitleBox.Properties.AppearanceDisabled.FontSizeDelta"), Integer)
        Me.TitleBox.Properties.AppearanceDisabled.FontStyleDelta = CType(resources.GetObject("TitleBox.Properties.AppearanceDisabled.FontStyleDelta"), System.Drawing.FontStyle)
        Me.TitleBox.Properties.AppearanceDisabled.GradientMode = CType(resources.GetObject("TitleBox.Properties.AppearanceDisabled.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.TitleBox.Properties.AppearanceDisabled.Image = CType(resources.GetObject("TitleBox.Properties.AppearanceDisabled.Image"), System.Drawing.Image)
        Me.TitleBox.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.TitleBox.Properties.AppearanceDisabled.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TitleBox.Properties.AutoHeight = CType(resources.GetObject("TitleBox.Properties.AutoHeight"), Boolean)
        Me.TitleBox.Properties.Mask.AutoComplete = CType(resources.GetObject("TitleBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.TitleBox.Properties.Mask.BeepOnError = CType(resources.GetObject("TitleBox.Properties.Mask.BeepOnError"), Boolean)
        Me.TitleBox.Properties.Mask.EditMask = resources.GetString("TitleBox.Properties.Mask.EditMask")
        Me.TitleBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("TitleBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.TitleBox.Properties.Mask.MaskType = CType(resources.GetObject("TitleBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.TitleBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("TitleBox.Properties.Mask.PlaceHolder"), Char)
        Me.TitleBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("TitleBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.TitleBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("TitleBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.TitleBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("TitleBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.TitleBox.Properties.NullValuePrompt = resources.GetString("TitleBox.Properties.NullValuePrompt")
        Me.TitleBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("TitleBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.CodeBox)
        Me.Panel1.Controls.Add(Me.AddBtn)
        Me.Panel1.Controls.Add(Me.TitleBox)
        Me.Panel1.Controls.Add(Me.StructureChk)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Name = "Panel1"
        '
        'SaveBtn
        '
        resources.ApplyResources(Me.SaveBtn, "SaveBtn")
        Me.SaveBtn.Image = My.Resources.Resources.saveHS
        Me.SaveBtn.Name = "SaveBtn"
        Me.SaveBtn.UseVisualStyleBackColor = True
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'UserDefineDocManagerFrm
        '
        resources.ApplyResources(Me, "$this")
        Me.Appearance.FontSizeDelta = CType(resources.GetObject("UserDefineDocManagerFrm.Appearance.FontSizeDelta"), Integer)
        Me.Appearance.FontStyleDelta = CType(resources.GetObject("UserDefineDocManagerFrm.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.Appearance.GradientMode = CType(resources.GetObject("UserDefineDocManagerFrm.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.Appearance.Image = CType(resources.GetObject("UserDefineDocManagerFrm.Appearance.Image"), System.Drawing.Image)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ReturnBtn
        Me.Controls.Add(Me.SaveBtn)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.ReturnBtn)
        Me.Controls.Add(Me.DeleteBtn)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.List)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UserDefineDocManagerFrm"
        Me.ShowIcon = False
        CType(Me.CodeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DeleteBtn As Button
    Friend WithEvents AddBtn As Button
    Friend WithEvents ReturnBtn As Button
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents List As ListView
    Friend WithEvents Label1 As Label
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents StructureChk As CheckBox
    Friend WithEvents CodeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TitleBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents SaveBtn As Button
End Class
