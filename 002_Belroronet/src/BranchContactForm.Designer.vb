<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BranchContactForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BranchContactForm))
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.BranchContactGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn6 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn5 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn7 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn8 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn9 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn10 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn11 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.RepositoryItemButtonEdit2 = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit()
        CType(Me.BranchContactGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = CType(resources.GetObject("CancelBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelBtn.ImageOptions.ImageIndex = CType(resources.GetObject("CancelBtn.ImageOptions.ImageIndex"), Integer)
        Me.CancelBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.CancelBtn.ImageOptions.SvgImage = CType(resources.GetObject("CancelBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.CancelBtn.Name = "CancelBtn"
        '
        'BranchContactGrid
        '
        resources.ApplyResources(Me.BranchContactGrid, "BranchContactGrid")
        Me.BranchContactGrid.EmbeddedNavigator.AccessibleDescription = resources.GetString("BranchContactGrid.EmbeddedNavigator.AccessibleDescription")
        Me.BranchContactGrid.EmbeddedNavigator.AccessibleName = resources.GetString("BranchContactGrid.EmbeddedNavigator.AccessibleName")
        Me.BranchContactGrid.EmbeddedNavigator.AllowHtmlTextInToolTip = CType(resources.GetObject("BranchContactGrid.EmbeddedNavigator.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.BranchContactGrid.EmbeddedNavigator.Anchor = CType(resources.GetObject("BranchContactGrid.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.BranchContactGrid.EmbeddedNavigator.BackgroundImage = CType(resources.GetObject("BranchContactGrid.EmbeddedNavigator.BackgroundImage"), System.Drawing.Image)
        Me.BranchContactGrid.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("BranchContactGrid.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.BranchContactGrid.EmbeddedNavigator.ImeMode = CType(resources.GetObject("BranchContactGrid.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.BranchContactGrid.EmbeddedNavigator.MaximumSize = CType(resources.GetObject("BranchContactGrid.EmbeddedNavigator.MaximumSize"), System.Drawing.Size)
        Me.BranchContactGrid.EmbeddedNavigator.TextLocation = CType(resources.GetObject("BranchContactGrid.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.BranchContactGrid.EmbeddedNavigator.ToolTip = resources.GetString("BranchContactGrid.EmbeddedNavigator.ToolTip")
        Me.BranchContactGrid.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("BranchContactGrid.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.BranchContactGrid.EmbeddedNavigator.ToolTipTitle = resources.GetString("BranchContactGrid.EmbeddedNavigator.ToolTipTitle")
        Me.BranchContactGrid.MainView = Me.GridView1
        Me.BranchContactGrid.Name = "BranchContactGrid"
        Me.BranchContactGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemTextEdit3, Me.RepositoryItemButtonEdit2})
        Me.BranchContactGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        resources.ApplyResources(Me.GridView1, "GridView1")
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2, Me.GridColumn6, Me.GridColumn3, Me.GridColumn4, Me.GridColumn5, Me.GridColumn7, Me.GridColumn8, Me.GridColumn9, Me.GridColumn10, Me.GridColumn11})
        Me.GridView1.GridControl = Me.BranchContactGrid
        Me.GridView1.GroupCount = 1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.AllowCellMerge = True
        Me.GridView1.SortInfo.AddRange(New DevExpress.XtraGrid.Columns.GridColumnSortInfo() {New DevExpress.XtraGrid.Columns.GridColumnSortInfo(Me.GridColumn2, DevExpress.Data.ColumnSortOrder.Descending)})
        Me.GridView1.VertScrollVisibility = DevExpress.XtraGrid.Views.Base.ScrollVisibility.Never
        '
        'GridColumn1
        '
        resources.ApplyResources(Me.GridColumn1, "GridColumn1")
        Me.GridColumn1.FieldName = "Name"
        Me.GridColumn1.ImageOptions.ImageIndex = CType(resources.GetObject("GridColumn1.ImageOptions.ImageIndex"), Integer)
        Me.GridColumn1.ImageOptions.SvgImage = CType(resources.GetObject("GridColumn1.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn1.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'GridColumn2
        '
        Me.GridColumn2.AppearanceCell.FontSizeDelta = CType(resources.GetObject("GridColumn2.AppearanceCell.FontSizeDelta"), Integer)
        Me.GridColumn2.AppearanceCell.FontStyleDelta = CType(resources.GetObject("GridColumn2.AppearanceCell.FontStyleDelta"), System.Drawing.FontStyle)
        Me.GridColumn2.AppearanceCell.GradientMode = CType(resources.GetObject("GridColumn2.AppearanceCell.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.GridColumn2.AppearanceCell.Image = CType(resources.GetObject("GridColumn2.AppearanceCell.Image"), System.Drawing.Image)
        Me.GridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.GridColumn2.AppearanceHeader.FontSizeDelta = CType(resources.GetObject("GridColumn2.AppearanceHeader.FontSizeDelta"), Integer)
        Me.GridColumn2.AppearanceHeader.FontStyleDelta = CType(resources.GetObject("GridColumn2.AppearanceHeader.FontStyleDelta"), System.Drawing.FontStyle)
        Me.GridColumn2.AppearanceHeader.GradientMode = CType(resources.GetObject("GridColumn2.AppearanceHeader.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.GridColumn2.AppearanceHeader.Image = CType(resources.GetObject("GridColumn2.AppearanceHeader.Image"), System.Drawing.Image)
        Me.GridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        resources.ApplyResources(Me.GridColumn2, "GridColumn2")
        Me.GridColumn2.FieldName = "BranchName"
        Me.GridColumn2.ImageOptions.ImageIndex = CType(resources.GetObject("GridColumn2.ImageOptions.ImageIndex"), Integer)
        Me.GridColumn2.ImageOptions.SvgImage = CType(resources.GetObject("GridColumn2.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowGroup = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn2.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn2.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'GridColumn6
        '
        resources.ApplyResources(Me.GridColumn6, "GridColumn6")
        Me.GridColumn6.FieldName = "Company"
        Me.GridColumn6.ImageOptions.ImageIndex = CType(resources.GetObject("GridColumn6.ImageOptions.ImageIndex"), Integer)
        Me.GridColumn6.ImageOptions.SvgImage = CType(resources.GetObject("GridColumn6.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GridColumn6.Name = "GridColumn6"
        Me.GridColumn6.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn6.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'GridColumn3
        '
        resources.ApplyResources(Me.GridColumn3, "GridColumn3")
        Me.GridColumn3.FieldName = "TelTypes"
        Me.GridColumn3.ImageOptions.ImageIndex = CType(resources.GetObject("GridColumn3.ImageOptions.ImageIndex"), Integer)
        Me.GridColumn3.ImageOptions.SvgImage = CType(resources.GetObject("GridColumn3.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GridColumn3.Name = "GridColumn3"
        Me.GridColumn3.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn3.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'GridColumn4
        '
        resources.ApplyResources(Me.GridColumn4, "GridColumn4")
        Me.GridColumn4.FieldName = "Title"
        Me.GridColumn4.ImageOptions.ImageIndex = CType(resources.GetObject("GridColumn4.ImageOptions.ImageIndex"), Integer)
        Me.GridColumn4.ImageOptions.SvgImage = CType(resources.GetObject("GridColumn4.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GridColumn4.Name = "GridColumn4"
        Me.GridColumn4.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'GridColumn5
        '
        resources.ApplyResources(Me.GridColumn5, "GridColumn5")
        Me.GridColumn5.FieldName = "TelNo"
        Me.GridColumn5.ImageOptions.ImageIndex = CType(resources.GetObject("GridColumn5.ImageOptions.ImageIndex"), Integer)
        Me.GridColumn5.ImageOptions.SvgImage = CType(resources.GetObject("GridColumn5.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GridColumn5.Name = "GridColumn5"
        Me.GridColumn5.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'GridColumn7
        '
        resources.ApplyResources(Me.GridColumn7, "GridColumn7")
        Me.GridColumn7.FieldName = "Ostan"
        Me.GridColumn7.ImageOptions.ImageIndex = CType(resources.GetObject("GridColumn7.ImageOptions.ImageIndex"), Integer)
        Me.GridColumn7.ImageOptions.SvgImage = CType(resources.GetObject("GridColumn7.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GridColumn7.Name = "GridColumn7"
        Me.GridColumn7.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn7.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'GridColumn8
        '
        resources.ApplyResources(Me.GridColumn8, "GridColumn8")
        Me.GridColumn8.FieldName = "City"
        Me.GridColumn8.ImageOptions.ImageIndex = CType(resources.GetObject("GridColumn8.ImageOptions.ImageIndex"), Integer)
        Me.GridColumn8.ImageOptions.SvgImage = CType(resources.GetObject("GridColumn8.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GridColumn8.Name = "GridColumn8"
        Me.GridColumn8.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn8.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'GridColumn9
        '
        resources.ApplyResources(Me.GridColumn9, "GridColumn9")
        Me.GridColumn9.FieldName = "Address"
        Me.GridColumn9.ImageOptions.ImageIndex = CType(resources.GetObject("GridColumn9.ImageOptions.ImageIndex"), Integer)
        Me.GridColumn9.ImageOptions.SvgImage = CType(resources.GetObject("GridColumn9.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GridColumn9.Name = "GridColumn9"
        Me.GridColumn9.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn9.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'GridColumn10
        '
        resources.ApplyResources(Me.GridColumn10, "GridColumn10")
        Me.GridColumn10.FieldName = "TelegramMobileNo"
        Me.GridColumn10.ImageOptions.ImageIndex = CType(resources.GetObject("GridColumn10.ImageOptions.ImageIndex"), Integer)
        Me.GridColumn10.ImageOptions.SvgImage = CType(resources.GetObject("GridColumn10.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GridColumn10.Name = "GridColumn10"
        Me.GridColumn10.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn10.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'GridColumn11
        '
        resources.ApplyResources(Me.GridColumn11, "GridColumn11")
        Me.GridColumn11.FieldName = "Zone"
        Me.GridColumn11.ImageOptions.ImageIndex = CType(resources.GetObject("GridColumn11.ImageOptions.ImageIndex"), Integer)
        Me.GridColumn11.ImageOptions.SvgImage = CType(resources.GetObject("GridColumn11.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.GridColumn11.Name = "GridColumn11"
        Me.GridColumn11.OptionsColumn.AllowMerge = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridColumn11.Summary.AddRange(New DevExpress.XtraGrid.GridSummaryItem() {New DevExpress.XtraGrid.GridColumnSummaryItem()})
        '
        'RepositoryItemTextEdit3
        '
        resources.ApplyResources(Me.RepositoryItemTextEdit3, "RepositoryItemTextEdit3")
        Me.RepositoryItemTextEdit3.Mask.AutoComplete = CType(resources.GetObject("RepositoryItemTextEdit3.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.RepositoryItemTextEdit3.Mask.BeepOnError = CType(resources.GetObject("RepositoryItemTextEdit3.Mask.BeepOnError"), Boolean)
        Me.RepositoryItemTextEdit3.Mask.EditMask = resources.GetString("RepositoryItemTextEdit3.Mask.EditMask")
        Me.RepositoryItemTextEdit3.Mask.IgnoreMaskBlank = CType(resources.GetObject("RepositoryItemTextEdit3.Mask.IgnoreMaskBlank"), Boolean)
        Me.RepositoryItemTextEdit3.Mask.MaskType = CType(resources.GetObject("RepositoryItemTextEdit3.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemTextEdit3.Mask.PlaceHolder = CType(resources.GetObject("RepositoryItemTextEdit3.Mask.PlaceHolder"), Char)
        Me.RepositoryItemTextEdit3.Mask.SaveLiteral = CType(resources.GetObject("RepositoryItemTextEdit3.Mask.SaveLiteral"), Boolean)
        Me.RepositoryItemTextEdit3.Mask.ShowPlaceHolders = CType(resources.GetObject("RepositoryItemTextEdit3.Mask.ShowPlaceHolders"), Boolean)
        Me.RepositoryItemTextEdit3.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("RepositoryItemTextEdit3.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        '
        'RepositoryItemButtonEdit2
        '
        resources.ApplyResources(Me.RepositoryItemButtonEdit2, "RepositoryItemButtonEdit2")
        EditorButtonImageOptions2.Image = My.Resources.Resources.contact2
        resources.ApplyResources(EditorButtonImageOptions2, "EditorButtonImageOptions2")
        resources.ApplyResources(SerializableAppearanceObject5, "SerializableAppearanceObject5")
        resources.ApplyResources(SerializableAppearanceObject6, "SerializableAppearanceObject6")
        resources.ApplyResources(SerializableAppearanceObject7, "SerializableAppearanceObject7")
        resources.ApplyResources(SerializableAppearanceObject8, "SerializableAppearanceObject8")
        Me.RepositoryItemButtonEdit2.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("RepositoryItemButtonEdit2.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines), resources.GetString("RepositoryItemButtonEdit2.Buttons1"), CType(resources.GetObject("RepositoryItemButtonEdit2.Buttons2"), Integer), CType(resources.GetObject("RepositoryItemButtonEdit2.Buttons3"), Boolean), CType(resources.GetObject("RepositoryItemButtonEdit2.Buttons4"), Boolean), CType(resources.GetObject("RepositoryItemButtonEdit2.Buttons5"), Boolean), EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, resources.GetString("RepositoryItemButtonEdit2.Buttons6"), resources.GetObject("RepositoryItemButtonEdit2.Buttons7"), CType(resources.GetObject("RepositoryItemButtonEdit2.Buttons8"), DevExpress.Utils.SuperToolTip), CType(resources.GetObject("RepositoryItemButtonEdit2.Buttons9"), DevExpress.Utils.ToolTipAnchor))})
        Me.RepositoryItemButtonEdit2.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.RepositoryItemButtonEdit2.ContextImageOptions.Image = CType(resources.GetObject("RepositoryItemButtonEdit2.ContextImageOptions.Image"), System.Drawing.Image)
        Me.RepositoryItemButtonEdit2.Mask.AutoComplete = CType(resources.GetObject("RepositoryItemButtonEdit2.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.RepositoryItemButtonEdit2.Mask.BeepOnError = CType(resources.GetObject("RepositoryItemButtonEdit2.Mask.BeepOnError"), Boolean)
        Me.RepositoryItemButtonEdit2.Mask.EditMask = resources.GetString("RepositoryItemButtonEdit2.Mask.EditMask")
        Me.RepositoryItemButtonEdit2.Mask.IgnoreMaskBlank = CType(resources.GetObject("RepositoryItemButtonEdit2.Mask.IgnoreMaskBlank"), Boolean)
        Me.RepositoryItemButtonEdit2.Mask.MaskType = CType(resources.GetObject("RepositoryItemButtonEdit2.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.RepositoryItemButtonEdit2.Mask.PlaceHolder = CType(resources.GetObject("RepositoryItemButtonEdit2.Mask.PlaceHolder"), Char)
        Me.RepositoryItemButtonEdit2.Mask.SaveLiteral = CType(resources.GetObject("RepositoryItemButtonEdit2.Mask.SaveLiteral"), Boolean)
        Me.RepositoryItemButtonEdit2.Mask.ShowPlaceHolders = CType(resources.GetObject("RepositoryItemButtonEdit2.Mask.ShowPlaceHolders"), Boolean)
        Me.RepositoryItemButtonEdit2.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("RepositoryItemButtonEdit2.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.RepositoryItemButtonEdit2.Name = "RepositoryItemButtonEdit2"
        '
        'BranchContactForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.BranchContactGrid)
        Me.Controls.Add(Me.CancelBtn)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BranchContactForm"
        CType(Me.BranchContactGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemButtonEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BranchContactGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemButtonEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn6 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn5 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn7 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn8 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn9 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn10 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn11 As DevExpress.XtraGrid.Columns.GridColumn
End Class
