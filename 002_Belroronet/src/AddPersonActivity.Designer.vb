<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddPersonActivity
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
        Dim GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddPersonActivity))
        Me.ActivityGrid = New DevExpress.XtraGrid.GridControl()
        Me.GridView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.CommercialGrid = New DevExpress.XtraGrid.GridControl()
        Me.CommercialView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ColTitle = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CustomerKindGrid = New DevExpress.XtraGrid.GridControl()
        Me.CustomerKindView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn3 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CostMountlyGrid = New DevExpress.XtraGrid.GridControl()
        Me.CostMountlyView = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn4 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.ColHexaColor = New DevExpress.XtraGrid.Columns.GridColumn()
        GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        CType(Me.ActivityGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommercialGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommercialView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomerKindGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomerKindView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CostMountlyGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CostMountlyView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridColumn2
        '
        resources.ApplyResources(GridColumn2, "ColIdColor")
        GridColumn2.FieldName = "Color"
        GridColumn2.MinWidth = 25
        GridColumn2.Name = "ColIdColor"
        '
        'ActivityGrid
        '
        resources.ApplyResources(Me.ActivityGrid, "ActivityGrid")
        Me.ActivityGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("ActivityGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.ActivityGrid.MainView = Me.GridView
        Me.ActivityGrid.Name = "ActivityGrid"
        Me.ActivityGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView})
        '
        'GridView
        '
        Me.GridView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1})
        Me.GridView.DetailHeight = 431
        Me.GridView.GridControl = Me.ActivityGrid
        Me.GridView.Name = "GridView"
        Me.GridView.OptionsCustomization.AllowFilter = False
        Me.GridView.OptionsCustomization.AllowSort = False
        Me.GridView.OptionsMenu.EnableColumnMenu = False
        Me.GridView.OptionsMenu.EnableFooterMenu = False
        Me.GridView.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridView.OptionsNavigation.UseTabKey = False
        Me.GridView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.GridView.OptionsView.ShowDetailButtons = False
        Me.GridView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn1
        '
        Me.GridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn1, "GridColumn1")
        Me.GridColumn1.FieldName = "Title"
        Me.GridColumn1.MinWidth = 23
        Me.GridColumn1.Name = "GridColumn1"
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = CType(resources.GetObject("CancelBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.CancelBtn.Name = "CancelBtn"
        '
        'SabtBtn
        '
        resources.ApplyResources(Me.SabtBtn, "SabtBtn")
        Me.SabtBtn.ImageOptions.Image = CType(resources.GetObject("SabtBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.SabtBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.SabtBtn.Name = "SabtBtn"
        '
        'CommercialGrid
        '
        resources.ApplyResources(Me.CommercialGrid, "CommercialGrid")
        Me.CommercialGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("CommercialGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.CommercialGrid.MainView = Me.CommercialView
        Me.CommercialGrid.Name = "CommercialGrid"
        Me.CommercialGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.CommercialView})
        '
        'CommercialView
        '
        Me.CommercialView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.ColTitle, GridColumn2, Me.ColHexaColor})
        Me.CommercialView.DetailHeight = 431
        Me.CommercialView.GridControl = Me.CommercialGrid
        Me.CommercialView.Name = "CommercialView"
        Me.CommercialView.OptionsCustomization.AllowFilter = False
        Me.CommercialView.OptionsCustomization.AllowSort = False
        Me.CommercialView.OptionsMenu.EnableColumnMenu = False
        Me.CommercialView.OptionsMenu.EnableFooterMenu = False
        Me.CommercialView.OptionsMenu.EnableGroupPanelMenu = False
        Me.CommercialView.OptionsNavigation.EnterMoveNextColumn = True
        Me.CommercialView.OptionsNavigation.UseTabKey = False
        Me.CommercialView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.CommercialView.OptionsView.ShowDetailButtons = False
        Me.CommercialView.OptionsView.ShowGroupPanel = False
        '
        'ColTitle
        '
        Me.ColTitle.AppearanceCell.Options.UseTextOptions = True
        Me.ColTitle.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.ColTitle.AppearanceHeader.Options.UseTextOptions = True
        Me.ColTitle.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.ColTitle, "ColTitle")
        Me.ColTitle.FieldName = "Title"
        Me.ColTitle.MinWidth = 23
        Me.ColTitle.Name = "ColTitle"
        '
        'CustomerKindGrid
        '
        resources.ApplyResources(Me.CustomerKindGrid, "CustomerKindGrid")
        Me.CustomerKindGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("CustomerKindGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.CustomerKindGrid.MainView = Me.CustomerKindView
        Me.CustomerKindGrid.Name = "CustomerKindGrid"
        Me.CustomerKindGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.CustomerKindView})
        '
        'CustomerKindView
        '
        Me.CustomerKindView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn3})
        Me.CustomerKindView.DetailHeight = 431
        Me.CustomerKindView.GridControl = Me.CustomerKindGrid
        Me.CustomerKindView.Name = "CustomerKindView"
        Me.CustomerKindView.OptionsCustomization.AllowFilter = False
        Me.CustomerKindView.OptionsCustomization.AllowSort = False
        Me.CustomerKindView.OptionsMenu.EnableColumnMenu = False
        Me.CustomerKindView.OptionsMenu.EnableFooterMenu = False
        Me.CustomerKindView.OptionsMenu.EnableGroupPanelMenu = False
        Me.CustomerKindView.OptionsNavigation.EnterMoveNextColumn = True
        Me.CustomerKindView.OptionsNavigation.UseTabKey = False
        Me.CustomerKindView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.CustomerKindView.OptionsView.ShowDetailButtons = False
        Me.CustomerKindView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn3
        '
        Me.GridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn3, "GridColumn3")
        Me.GridColumn3.FieldName = "Title"
        Me.GridColumn3.MinWidth = 23
        Me.GridColumn3.Name = "GridColumn3"
        '
        'CostMountlyGrid
        '
        resources.ApplyResources(Me.CostMountlyGrid, "CostMountlyGrid")
        Me.CostMountlyGrid.EmbeddedNavigator.Margin = CType(resources.GetObject("CostMountlyGrid.EmbeddedNavigator.Margin"), System.Windows.Forms.Padding)
        Me.CostMountlyGrid.MainView = Me.CostMountlyView
        Me.CostMountlyGrid.Name = "CostMountlyGrid"
        Me.CostMountlyGrid.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.CostMountlyView})
        '
        'CostMountlyView
        '
        Me.CostMountlyView.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn4})
        Me.CostMountlyView.DetailHeight = 431
        Me.CostMountlyView.GridControl = Me.CostMountlyGrid
        Me.CostMountlyView.Name = "CostMountlyView"
        Me.CostMountlyView.OptionsCustomization.AllowFilter = False
        Me.CostMountlyView.OptionsCustomization.AllowSort = False
        Me.CostMountlyView.OptionsMenu.EnableColumnMenu = False
        Me.CostMountlyView.OptionsMenu.EnableFooterMenu = False
        Me.CostMountlyView.OptionsMenu.EnableGroupPanelMenu = False
        Me.CostMountlyView.OptionsNavigation.EnterMoveNextColumn = True
        Me.CostMountlyView.OptionsNavigation.UseTabKey = False
        Me.CostMountlyView.OptionsView.NewItemRowPosition = DevExpress.XtraGrid.Views.Grid.NewItemRowPosition.Bottom
        Me.CostMountlyView.OptionsView.ShowDetailButtons = False
        Me.CostMountlyView.OptionsView.ShowGroupPanel = False
        '
        'GridColumn4
        '
        Me.GridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.GridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.GridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.GridColumn4, "GridColumn4")
        Me.GridColumn4.FieldName = "Title"
        Me.GridColumn4.MinWidth = 23
        Me.GridColumn4.Name = "GridColumn4"
        '
        'ColHexaColor
        '
        resources.ApplyResources(Me.ColHexaColor, "ColHexaColor")
        Me.ColHexaColor.FieldName = "HexaColor"
        Me.ColHexaColor.MinWidth = 25
        Me.ColHexaColor.Name = "ColHexaColor"
        '
        'AddPersonActivity
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CostMountlyGrid)
        Me.Controls.Add(Me.CustomerKindGrid)
        Me.Controls.Add(Me.CommercialGrid)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.SabtBtn)
        Me.Controls.Add(Me.ActivityGrid)
        Me.Name = "AddPersonActivity"
        CType(Me.ActivityGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommercialGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommercialView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomerKindGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomerKindView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CostMountlyGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CostMountlyView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ActivityGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SabtBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CommercialGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents CommercialView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ColTitle As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CustomerKindGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents CustomerKindView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn3 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents CostMountlyGrid As DevExpress.XtraGrid.GridControl
    Friend WithEvents CostMountlyView As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridColumn4 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ColHexaColor As DevExpress.XtraGrid.Columns.GridColumn
End Class
