<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CurrencyChangeBottonCtrl
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CurrencyChangeBottonCtrl))
        Me.RepositoryItemTextEdit6 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.DropDownButton1 = New DevExpress.XtraEditors.DropDownButton()
        Me.PopupMenu1 = New DevExpress.XtraBars.PopupMenu(Me.components)
        Me.MainCurRepBox = New DevExpress.XtraBars.BarEditItem()
        Me.MainCurRepItem = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Cur1RepBox = New DevExpress.XtraBars.BarEditItem()
        Me.Cur1RepItem = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Cur2RepBox = New DevExpress.XtraBars.BarEditItem()
        Me.Cur2RepItem = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.Cur3RepBox = New DevExpress.XtraBars.BarEditItem()
        Me.Cur3RepItem = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.RefreshFromDBbarBtnItem = New DevExpress.XtraBars.BarButtonItem()
        Me.BarEditItem1 = New DevExpress.XtraBars.BarEditItem()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRichTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemRichTextEdit()
        Me.BarEditItem3 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemSpinEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit()
        Me.Cur1RepEditBox = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.Cur2RepEditBox = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.Cur3RepEditBox = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit1 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit4 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemTextEdit5 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainCurRepItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cur1RepItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cur2RepItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cur3RepItem, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRichTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cur1RepEditBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cur2RepEditBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Cur3RepEditBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RepositoryItemTextEdit6
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit6, "RepositoryItemTextEdit6")
        Me.RepositoryItemTextEdit6.Name = "RepositoryItemTextEdit6"
        '
        'DropDownButton1
        '
        resources.ApplyResources(Me.DropDownButton1, "DropDownButton1")
        Me.DropDownButton1.DropDownArrowStyle = DevExpress.XtraEditors.DropDownArrowStyle.Show
        Me.DropDownButton1.DropDownControl = Me.PopupMenu1
        Me.DropDownButton1.ImageOptions.Image = CType(resources.GetObject("DropDownButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.DropDownButton1.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.DropDownButton1.Name = "DropDownButton1"
        '
        'PopupMenu1
        '
        Me.PopupMenu1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.MainCurRepBox), New DevExpress.XtraBars.LinkPersistInfo(Me.Cur1RepBox), New DevExpress.XtraBars.LinkPersistInfo(Me.Cur2RepBox), New DevExpress.XtraBars.LinkPersistInfo(Me.Cur3RepBox)})
        Me.PopupMenu1.Manager = Me.BarManager1
        Me.PopupMenu1.MenuAppearance.MenuCaption.Options.UseTextOptions = True
        Me.PopupMenu1.MenuAppearance.MenuCaption.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.PopupMenu1.MenuCaption = "Currency Exchange"
        Me.PopupMenu1.MenuDrawMode = DevExpress.XtraBars.MenuDrawMode.LargeImagesText
        Me.PopupMenu1.Name = "PopupMenu1"
        Me.PopupMenu1.ShowCaption = True
        '
        'MainCurRepBox
        '
        Me.MainCurRepBox.Edit = Me.MainCurRepItem
        resources.ApplyResources(Me.MainCurRepBox, "MainCurRepBox")
        Me.MainCurRepBox.Id = 17
        Me.MainCurRepBox.Name = "MainCurRepBox"
        '
        'MainCurRepItem
        '
        Me.MainCurRepItem.Appearance.BackColor = CType(resources.GetObject("MainCurRepItem.Appearance.BackColor"), System.Drawing.Color)
        Me.MainCurRepItem.Appearance.Options.UseBackColor = True
        Me.MainCurRepItem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("MainCurRepItem.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.MainCurRepItem.DisplayFormat.FormatString = "N3"
        Me.MainCurRepItem.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.MainCurRepItem.EditFormat.FormatString = "n3"
        Me.MainCurRepItem.Name = "MainCurRepItem"
        '
        'Cur1RepBox
        '
        resources.ApplyResources(Me.Cur1RepBox, "Cur1RepBox")
        Me.Cur1RepBox.Edit = Me.Cur1RepItem
        Me.Cur1RepBox.Id = 12
        Me.Cur1RepBox.Name = "Cur1RepBox"
        '
        'Cur1RepItem
        '
        Me.Cur1RepItem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("Cur1RepItem.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.Cur1RepItem.DisplayFormat.FormatString = "N3"
        Me.Cur1RepItem.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Cur1RepItem.EditFormat.FormatString = "n3"
        Me.Cur1RepItem.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Cur1RepItem.Name = "Cur1RepItem"
        '
        'Cur2RepBox
        '
        resources.ApplyResources(Me.Cur2RepBox, "Cur2RepBox")
        Me.Cur2RepBox.Edit = Me.Cur2RepItem
        Me.Cur2RepBox.Id = 14
        Me.Cur2RepBox.Name = "Cur2RepBox"
        '
        'Cur2RepItem
        '
        Me.Cur2RepItem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("Cur2RepItem.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.Cur2RepItem.DisplayFormat.FormatString = "N3"
        Me.Cur2RepItem.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Cur2RepItem.EditFormat.FormatString = "N3"
        Me.Cur2RepItem.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Cur2RepItem.Name = "Cur2RepItem"
        '
        'Cur3RepBox
        '
        resources.ApplyResources(Me.Cur3RepBox, "Cur3RepBox")
        Me.Cur3RepBox.Edit = Me.Cur3RepItem
        Me.Cur3RepBox.Id = 15
        Me.Cur3RepBox.Name = "Cur3RepBox"
        '
        'Cur3RepItem
        '
        Me.Cur3RepItem.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("Cur3RepItem.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.Cur3RepItem.DisplayFormat.FormatString = "N3"
        Me.Cur3RepItem.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Cur3RepItem.EditFormat.FormatString = "N3"
        Me.Cur3RepItem.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.Cur3RepItem.Name = "Cur3RepItem"
        '
        'BarManager1
        '
        Me.BarManager1.AllowCustomization = False
        Me.BarManager1.AllowMoveBarOnToolbar = False
        Me.BarManager1.AllowQuickCustomization = False
        Me.BarManager1.AllowShowToolbarsPopup = False
        Me.BarManager1.DockingEnabled = False
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.MainCurRepBox, Me.Cur1RepBox, Me.Cur2RepBox, Me.Cur3RepBox, Me.RefreshFromDBbarBtnItem, Me.BarEditItem1, Me.BarEditItem2, Me.BarEditItem3})
        Me.BarManager1.MaxItemId = 22
        Me.BarManager1.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.Cur1RepEditBox, Me.Cur2RepEditBox, Me.Cur3RepEditBox, Me.RepositoryItemTextEdit1, Me.RepositoryItemTextEdit2, Me.RepositoryItemTextEdit3, Me.RepositoryItemTextEdit4, Me.Cur1RepItem, Me.RepositoryItemTextEdit5, Me.Cur2RepItem, Me.Cur3RepItem, Me.MainCurRepItem, Me.RepositoryItemRichTextEdit1, Me.RepositoryItemSpinEdit1})
        '
        'RefreshFromDBbarBtnItem
        '
        Me.RefreshFromDBbarBtnItem.Id = 18
        Me.RefreshFromDBbarBtnItem.Name = "RefreshFromDBbarBtnItem"
        '
        'BarEditItem1
        '
        resources.ApplyResources(Me.BarEditItem1, "BarEditItem1")
        Me.BarEditItem1.Edit = Me.RepositoryItemTextEdit6
        Me.BarEditItem1.Id = 19
        Me.BarEditItem1.Name = "BarEditItem1"
        '
        'BarEditItem2
        '
        resources.ApplyResources(Me.BarEditItem2, "BarEditItem2")
        Me.BarEditItem2.Edit = Me.RepositoryItemRichTextEdit1
        Me.BarEditItem2.Id = 20
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'RepositoryItemRichTextEdit1
        '
        Me.RepositoryItemRichTextEdit1.Name = "RepositoryItemRichTextEdit1"
        Me.RepositoryItemRichTextEdit1.ShowCaretInReadOnly = False
        '
        'BarEditItem3
        '
        resources.ApplyResources(Me.BarEditItem3, "BarEditItem3")
        Me.BarEditItem3.Edit = Me.RepositoryItemSpinEdit1
        Me.BarEditItem3.Id = 21
        Me.BarEditItem3.Name = "BarEditItem3"
        '
        'RepositoryItemSpinEdit1
        '
        resources.ApplyResources(Me.RepositoryItemSpinEdit1, "RepositoryItemSpinEdit1")
        Me.RepositoryItemSpinEdit1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.RepositoryItemSpinEdit1.Name = "RepositoryItemSpinEdit1"
        '
        'Cur1RepEditBox
        '
        resources.ApplyResources(Me.Cur1RepEditBox, "Cur1RepEditBox")
        Me.Cur1RepEditBox.Mask.EditMask = resources.GetString("Cur1RepEditBox.Mask.EditMask")
        Me.Cur1RepEditBox.Mask.MaskType = CType(resources.GetObject("Cur1RepEditBox.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Cur1RepEditBox.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Cur1RepEditBox.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.Cur1RepEditBox.Name = "Cur1RepEditBox"
        '
        'Cur2RepEditBox
        '
        Me.Cur2RepEditBox.AllowNullInput = DevExpress.Utils.DefaultBoolean.[False]
        Me.Cur2RepEditBox.Mask.EditMask = resources.GetString("Cur2RepEditBox.Mask.EditMask")
        Me.Cur2RepEditBox.Mask.MaskType = CType(resources.GetObject("Cur2RepEditBox.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Cur2RepEditBox.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Cur2RepEditBox.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.Cur2RepEditBox.Name = "Cur2RepEditBox"
        '
        'Cur3RepEditBox
        '
        resources.ApplyResources(Me.Cur3RepEditBox, "Cur3RepEditBox")
        Me.Cur3RepEditBox.Mask.EditMask = resources.GetString("Cur3RepEditBox.Mask.EditMask")
        Me.Cur3RepEditBox.Mask.MaskType = CType(resources.GetObject("Cur3RepEditBox.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.Cur3RepEditBox.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("Cur3RepEditBox.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.Cur3RepEditBox.Name = "Cur3RepEditBox"
        '
        'RepositoryItemTextEdit1
        '
        Me.RepositoryItemTextEdit1.Name = "RepositoryItemTextEdit1"
        '
        'RepositoryItemTextEdit2
        '
        Me.RepositoryItemTextEdit2.Name = "RepositoryItemTextEdit2"
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'RepositoryItemTextEdit4
        '
        Me.RepositoryItemTextEdit4.Name = "RepositoryItemTextEdit4"
        '
        'RepositoryItemTextEdit5
        '
        Me.RepositoryItemTextEdit5.Name = "RepositoryItemTextEdit5"
        '
        'CurrencyChangeBottonCtrl
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.DropDownButton1)
        Me.Name = "CurrencyChangeBottonCtrl"
        CType(Me.RepositoryItemTextEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PopupMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainCurRepItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cur1RepItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cur2RepItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cur3RepItem, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRichTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cur1RepEditBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cur2RepEditBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Cur3RepEditBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DropDownButton1 As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Cur1RepEditBox As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents Cur2RepEditBox As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents Cur3RepEditBox As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents Cur1RepBox As DevExpress.XtraBars.BarEditItem
    Friend WithEvents Cur1RepItem As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents Cur2RepBox As DevExpress.XtraBars.BarEditItem
    Friend WithEvents Cur2RepItem As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit4 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemTextEdit5 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents Cur3RepBox As DevExpress.XtraBars.BarEditItem
    Friend WithEvents Cur3RepItem As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents MainCurRepBox As DevExpress.XtraBars.BarEditItem
    Friend WithEvents MainCurRepItem As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents RefreshFromDBbarBtnItem As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRichTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemRichTextEdit
    Friend WithEvents BarEditItem3 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemSpinEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemSpinEdit
    Friend WithEvents RepositoryItemTextEdit6 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
End Class
