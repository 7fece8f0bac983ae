<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PartnersFrm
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
        Me.PartnersGrid = New DevExpress.XtraGrid.GridControl()
        Me.PartnersView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColVisitorCMB = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.PersonLookUpCMB = New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit()
        Me.ColSalePer = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.RepositoryItemTextEdit3 = New DevExpress.XtraEditors.Repository.RepositoryItemTextEdit()
        Me.OkBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PartnersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PartnersView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PersonLookUpCMB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PartnersGrid
        '
        Me.PartnersGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        '
        'PartnersGrid.EmbeddedNavigator
        '
        Me.PartnersGrid.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2)
        Me.PartnersGrid.Location = New System.Drawing.Point(8, 13)
        Me.PartnersGrid.MainView = Me.PartnersView
        Me.PartnersGrid.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.PartnersGrid.Name = "PartnersGrid"
        Me.PartnersGrid.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.PersonLookUpCMB, Me.RepositoryItemTextEdit3})
        Me.PartnersGrid.Size = New System.Drawing.Size(516, 310)
        Me.PartnersGrid.TabIndex = 2
        Me.PartnersGrid.TabStop = False
        Me.PartnersGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.PartnersView})
        '
        'PartnersView
        '
        Me.PartnersView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColVisitorCMB, Me.ColSalePer})
        Me.PartnersView.DetailHeight = 431
        Me.PartnersView.GridControl = Me.PartnersGrid
        Me.PartnersView.Name = "PartnersView"
        Me.PartnersView.OptionsCustomization.AllowFilter = False
        Me.PartnersView.OptionsCustomization.AllowSort = False
        Me.PartnersView.OptionsMenu.EnableColumnMenu = False
        Me.PartnersView.OptionsMenu.EnableFooterMenu = False
        Me.PartnersView.OptionsMenu.EnableGroupPanelMenu = False
        Me.PartnersView.OptionsNavigation.AutoFocusNewRow = True
        Me.PartnersView.OptionsNavigation.EnterMoveNextColumn = True
        Me.PartnersView.OptionsNavigation.UseTabKey = False
        Me.PartnersView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.PartnersView.OptionsView.ShowDetailButtons = False
        Me.PartnersView.OptionsView.ShowGroupPanel = False
        '
        'ColVisitorCMB
        '
        Me.ColVisitorCMB.AppearanceCell.Options.UseTextOptions = True
        Me.ColVisitorCMB.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColVisitorCMB.AppearanceHeader.Options.UseTextOptions = True
        Me.ColVisitorCMB.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColVisitorCMB.Caption = "نام"
        Me.ColVisitorCMB.ColumnEdit = Me.PersonLookUpCMB
        Me.ColVisitorCMB.FieldName = "AccountSysCode"
        Me.ColVisitorCMB.MinWidth = 23
        Me.ColVisitorCMB.Name = "ColVisitorCMB"
        Me.ColVisitorCMB.Visible = True
        Me.ColVisitorCMB.VisibleIndex = 0
        Me.ColVisitorCMB.Width = 182
        '
        'PersonLookUpCMB
        '
        Me.PersonLookUpCMB.AutoHeight = False
        Me.PersonLookUpCMB.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.PersonLookUpCMB.Name = "PersonLookUpCMB"
        Me.PersonLookUpCMB.ShowFooter = False
        Me.PersonLookUpCMB.ShowHeader = False
        '
        'ColSalePer
        '
        Me.ColSalePer.AppearanceHeader.Options.UseTextOptions = True
        Me.ColSalePer.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ColSalePer.Caption = "درصد"
        Me.ColSalePer.ColumnEdit = Me.RepositoryItemTextEdit3
        Me.ColSalePer.DisplayFormat.FormatString = "p2"
        Me.ColSalePer.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.ColSalePer.FieldName = "StockPer"
        Me.ColSalePer.MinWidth = 23
        Me.ColSalePer.Name = "ColSalePer"
        Me.ColSalePer.Visible = True
        Me.ColSalePer.VisibleIndex = 1
        Me.ColSalePer.Width = 86
        '
        'RepositoryItemTextEdit3
        '
        Me.RepositoryItemTextEdit3.AutoHeight = False
        Me.RepositoryItemTextEdit3.DisplayFormat.FormatString = "p2"
        Me.RepositoryItemTextEdit3.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit3.EditFormat.FormatString = "p2"
        Me.RepositoryItemTextEdit3.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.RepositoryItemTextEdit3.Mask.EditMask = "p2"
        Me.RepositoryItemTextEdit3.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
        Me.RepositoryItemTextEdit3.Name = "RepositoryItemTextEdit3"
        Me.RepositoryItemTextEdit3.NullText = "0"
        '
        'OkBtn
        '
        Me.OkBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OkBtn.ImageOptions.Image = My.Resources.Resources.save_share
        Me.OkBtn.Location = New System.Drawing.Point(111, 331)
        Me.OkBtn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.OkBtn.Name = "OkBtn"
        Me.OkBtn.Size = New System.Drawing.Size(105, 47)
        Me.OkBtn.TabIndex = 3
        Me.OkBtn.Text = "تایید"
        '
        'CancelBtn
        '
        Me.CancelBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = My.Resources.Resources._exit
        Me.CancelBtn.Location = New System.Drawing.Point(8, 331)
        Me.CancelBtn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(97, 47)
        Me.CancelBtn.TabIndex = 4
        Me.CancelBtn.Text = "انصراف"
        '
        'PartnersFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(536, 385)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.OkBtn)
        Me.Controls.Add(Me.PartnersGrid)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PartnersFrm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "سهامداران"
        CType(Me.PartnersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PartnersView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PersonLookUpCMB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTextEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PartnersGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents PartnersView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ColVisitorCMB As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents PersonLookUpCMB As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents ColSalePer As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents OkBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
End Class
