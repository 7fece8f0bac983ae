<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DefaultAccountsSettingForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DefaultAccountsSettingForm))
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.IncomeDefaultMoeinCodeCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit8View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.CostDefaultMoeinCodeCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit7View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.AvarezOutAccountCodeCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit6View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.AvarezOutMoeinCodeCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit5View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.MaliatOutAccountCodeCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit4View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.MaliatOutMoeinCodeCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit3View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.AvarezInAccountCodeCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit2View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.MaliatInAccountCodeCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.AvarezInMoeinCodeCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.MaliatInMoeinCodeCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BtnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.SimpleLabelItem1 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.SimpleLabelItem2 = New DevExpress.XtraLayout.SimpleLabelItem()
        Me.ReceivableDefaultMoeinCodeCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PayableDefaultMoeinCodeCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.IncomeDefaultMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit8View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CostDefaultMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit7View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AvarezOutAccountCodeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit6View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AvarezOutMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit5View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaliatOutAccountCodeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit4View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaliatOutMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit3View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AvarezInAccountCodeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit2View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaliatInAccountCodeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AvarezInMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MaliatInMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SimpleLabelItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReceivableDefaultMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PayableDefaultMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.PayableDefaultMoeinCodeCMB)
        Me.MainLayout.Controls.Add(Me.ReceivableDefaultMoeinCodeCMB)
        Me.MainLayout.Controls.Add(Me.IncomeDefaultMoeinCodeCMB)
        Me.MainLayout.Controls.Add(Me.CostDefaultMoeinCodeCMB)
        Me.MainLayout.Controls.Add(Me.AvarezOutAccountCodeCMB)
        Me.MainLayout.Controls.Add(Me.AvarezOutMoeinCodeCMB)
        Me.MainLayout.Controls.Add(Me.MaliatOutAccountCodeCMB)
        Me.MainLayout.Controls.Add(Me.MaliatOutMoeinCodeCMB)
        Me.MainLayout.Controls.Add(Me.AvarezInAccountCodeCMB)
        Me.MainLayout.Controls.Add(Me.MaliatInAccountCodeCMB)
        Me.MainLayout.Controls.Add(Me.AvarezInMoeinCodeCMB)
        Me.MainLayout.Controls.Add(Me.MaliatInMoeinCodeCMB)
        Me.MainLayout.Controls.Add(Me.BtnSave)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(1243, 571)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'IncomeDefaultMoeinCodeCMB
        '
        Me.IncomeDefaultMoeinCodeCMB.Location = New System.Drawing.Point(12, 137)
        Me.IncomeDefaultMoeinCodeCMB.Name = "IncomeDefaultMoeinCodeCMB"
        Me.IncomeDefaultMoeinCodeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.IncomeDefaultMoeinCodeCMB.Properties.PopupView = Me.GridLookUpEdit8View
        Me.IncomeDefaultMoeinCodeCMB.Size = New System.Drawing.Size(344, 22)
        Me.IncomeDefaultMoeinCodeCMB.StyleController = Me.MainLayout
        Me.IncomeDefaultMoeinCodeCMB.TabIndex = 14
        '
        'GridLookUpEdit8View
        '
        Me.GridLookUpEdit8View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit8View.Name = "GridLookUpEdit8View"
        Me.GridLookUpEdit8View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit8View.OptionsView.ShowGroupPanel = False
        '
        'CostDefaultMoeinCodeCMB
        '
        Me.CostDefaultMoeinCodeCMB.Location = New System.Drawing.Point(646, 137)
        Me.CostDefaultMoeinCodeCMB.Name = "CostDefaultMoeinCodeCMB"
        Me.CostDefaultMoeinCodeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.CostDefaultMoeinCodeCMB.Properties.PopupView = Me.GridLookUpEdit7View
        Me.CostDefaultMoeinCodeCMB.Size = New System.Drawing.Size(299, 22)
        Me.CostDefaultMoeinCodeCMB.StyleController = Me.MainLayout
        Me.CostDefaultMoeinCodeCMB.TabIndex = 13
        '
        'GridLookUpEdit7View
        '
        Me.GridLookUpEdit7View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit7View.Name = "GridLookUpEdit7View"
        Me.GridLookUpEdit7View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit7View.OptionsView.ShowGroupPanel = False
        '
        'AvarezOutAccountCodeCMB
        '
        Me.AvarezOutAccountCodeCMB.Location = New System.Drawing.Point(12, 111)
        Me.AvarezOutAccountCodeCMB.Name = "AvarezOutAccountCodeCMB"
        Me.AvarezOutAccountCodeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.AvarezOutAccountCodeCMB.Properties.PopupView = Me.GridLookUpEdit6View
        Me.AvarezOutAccountCodeCMB.Size = New System.Drawing.Size(344, 22)
        Me.AvarezOutAccountCodeCMB.StyleController = Me.MainLayout
        Me.AvarezOutAccountCodeCMB.TabIndex = 12
        '
        'GridLookUpEdit6View
        '
        Me.GridLookUpEdit6View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit6View.Name = "GridLookUpEdit6View"
        Me.GridLookUpEdit6View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit6View.OptionsView.ShowGroupPanel = False
        '
        'AvarezOutMoeinCodeCMB
        '
        Me.AvarezOutMoeinCodeCMB.Location = New System.Drawing.Point(646, 111)
        Me.AvarezOutMoeinCodeCMB.Name = "AvarezOutMoeinCodeCMB"
        Me.AvarezOutMoeinCodeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.AvarezOutMoeinCodeCMB.Properties.PopupView = Me.GridLookUpEdit5View
        Me.AvarezOutMoeinCodeCMB.Size = New System.Drawing.Size(299, 22)
        Me.AvarezOutMoeinCodeCMB.StyleController = Me.MainLayout
        Me.AvarezOutMoeinCodeCMB.TabIndex = 11
        '
        'GridLookUpEdit5View
        '
        Me.GridLookUpEdit5View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit5View.Name = "GridLookUpEdit5View"
        Me.GridLookUpEdit5View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit5View.OptionsView.ShowGroupPanel = False
        '
        'MaliatOutAccountCodeCMB
        '
        Me.MaliatOutAccountCodeCMB.Location = New System.Drawing.Point(12, 85)
        Me.MaliatOutAccountCodeCMB.Name = "MaliatOutAccountCodeCMB"
        Me.MaliatOutAccountCodeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.MaliatOutAccountCodeCMB.Properties.PopupView = Me.GridLookUpEdit4View
        Me.MaliatOutAccountCodeCMB.Size = New System.Drawing.Size(344, 22)
        Me.MaliatOutAccountCodeCMB.StyleController = Me.MainLayout
        Me.MaliatOutAccountCodeCMB.TabIndex = 10
        '
        'GridLookUpEdit4View
        '
        Me.GridLookUpEdit4View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit4View.Name = "GridLookUpEdit4View"
        Me.GridLookUpEdit4View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit4View.OptionsView.ShowGroupPanel = False
        '
        'MaliatOutMoeinCodeCMB
        '
        Me.MaliatOutMoeinCodeCMB.Location = New System.Drawing.Point(646, 85)
        Me.MaliatOutMoeinCodeCMB.Name = "MaliatOutMoeinCodeCMB"
        Me.MaliatOutMoeinCodeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.MaliatOutMoeinCodeCMB.Properties.PopupView = Me.GridLookUpEdit3View
        Me.MaliatOutMoeinCodeCMB.Size = New System.Drawing.Size(299, 22)
        Me.MaliatOutMoeinCodeCMB.StyleController = Me.MainLayout
        Me.MaliatOutMoeinCodeCMB.TabIndex = 9
        '
        'GridLookUpEdit3View
        '
        Me.GridLookUpEdit3View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit3View.Name = "GridLookUpEdit3View"
        Me.GridLookUpEdit3View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit3View.OptionsView.ShowGroupPanel = False
        '
        'AvarezInAccountCodeCMB
        '
        Me.AvarezInAccountCodeCMB.Location = New System.Drawing.Point(12, 59)
        Me.AvarezInAccountCodeCMB.Name = "AvarezInAccountCodeCMB"
        Me.AvarezInAccountCodeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.AvarezInAccountCodeCMB.Properties.PopupView = Me.GridLookUpEdit2View
        Me.AvarezInAccountCodeCMB.Size = New System.Drawing.Size(344, 22)
        Me.AvarezInAccountCodeCMB.StyleController = Me.MainLayout
        Me.AvarezInAccountCodeCMB.TabIndex = 8
        '
        'GridLookUpEdit2View
        '
        Me.GridLookUpEdit2View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit2View.Name = "GridLookUpEdit2View"
        Me.GridLookUpEdit2View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit2View.OptionsView.ShowGroupPanel = False
        '
        'MaliatInAccountCodeCMB
        '
        Me.MaliatInAccountCodeCMB.Location = New System.Drawing.Point(12, 33)
        Me.MaliatInAccountCodeCMB.Name = "MaliatInAccountCodeCMB"
        Me.MaliatInAccountCodeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.MaliatInAccountCodeCMB.Properties.PopupView = Me.GridView2
        Me.MaliatInAccountCodeCMB.Size = New System.Drawing.Size(344, 22)
        Me.MaliatInAccountCodeCMB.StyleController = Me.MainLayout
        Me.MaliatInAccountCodeCMB.TabIndex = 7
        '
        'GridView2
        '
        Me.GridView2.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'AvarezInMoeinCodeCMB
        '
        Me.AvarezInMoeinCodeCMB.Location = New System.Drawing.Point(646, 59)
        Me.AvarezInMoeinCodeCMB.Name = "AvarezInMoeinCodeCMB"
        Me.AvarezInMoeinCodeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.AvarezInMoeinCodeCMB.Properties.PopupView = Me.GridView1
        Me.AvarezInMoeinCodeCMB.Size = New System.Drawing.Size(299, 22)
        Me.AvarezInMoeinCodeCMB.StyleController = Me.MainLayout
        Me.AvarezInMoeinCodeCMB.TabIndex = 6
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'MaliatInMoeinCodeCMB
        '
        Me.MaliatInMoeinCodeCMB.Location = New System.Drawing.Point(646, 33)
        Me.MaliatInMoeinCodeCMB.Name = "MaliatInMoeinCodeCMB"
        Me.MaliatInMoeinCodeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.MaliatInMoeinCodeCMB.Properties.PopupView = Me.GridLookUpEdit1View
        Me.MaliatInMoeinCodeCMB.Size = New System.Drawing.Size(299, 22)
        Me.MaliatInMoeinCodeCMB.StyleController = Me.MainLayout
        Me.MaliatInMoeinCodeCMB.TabIndex = 5
        '
        'GridLookUpEdit1View
        '
        Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
        Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'BtnSave
        '
        Me.BtnSave.ImageOptions.Image = CType(resources.GetObject("BtnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.BtnSave.Location = New System.Drawing.Point(12, 523)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(1219, 36)
        Me.BtnSave.StyleController = Me.MainLayout
        Me.BtnSave.TabIndex = 4
        Me.BtnSave.Text = "ذخیره"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem10, Me.LayoutControlItem11, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.SimpleLabelItem1, Me.SimpleLabelItem2, Me.LayoutControlItem12, Me.LayoutControlItem13})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1243, 571)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 177)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(1223, 313)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.BtnSave
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 511)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(1223, 40)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.MaliatInMoeinCodeCMB
        Me.LayoutControlItem2.Location = New System.Drawing.Point(634, 21)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(589, 26)
        Me.LayoutControlItem2.Text = "حساب معین مالیات دریافتنی(خرید و برگشت از خرید)"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(283, 17)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.MaliatOutMoeinCodeCMB
        Me.LayoutControlItem6.Location = New System.Drawing.Point(634, 73)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(589, 26)
        Me.LayoutControlItem6.Text = "حساب معین مالیات پرداختنی(فروش و برگشت از فروش)"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(283, 17)
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.MaliatOutAccountCodeCMB
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 73)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(634, 26)
        Me.LayoutControlItem7.Text = "حساب تفضیل مالیات پرداختنی(فروش و برگشت از فروش)"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(283, 17)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.AvarezOutMoeinCodeCMB
        Me.LayoutControlItem8.Location = New System.Drawing.Point(634, 99)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(589, 26)
        Me.LayoutControlItem8.Text = "حساب معین عوارض پرداختنی(فروش و برگشت از فروش)"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(283, 17)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.AvarezOutAccountCodeCMB
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 99)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(634, 26)
        Me.LayoutControlItem9.Text = "حساب تفضیل عوارض پرداختنی(فروش و برگشت از فروش)"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(283, 17)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.CostDefaultMoeinCodeCMB
        Me.LayoutControlItem10.Location = New System.Drawing.Point(634, 125)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(589, 26)
        Me.LayoutControlItem10.Text = "حساب معین پیش فرض هزینه"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(283, 17)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.IncomeDefaultMoeinCodeCMB
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 125)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(634, 26)
        Me.LayoutControlItem11.Text = "حساب معین پیش فرض درآمد"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(283, 17)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.AvarezInMoeinCodeCMB
        Me.LayoutControlItem3.Location = New System.Drawing.Point(634, 47)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(589, 26)
        Me.LayoutControlItem3.Text = "حساب معین عوارض دریافتنی(خرید و برگشت از خرید)"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(283, 17)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.MaliatInAccountCodeCMB
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 21)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(634, 26)
        Me.LayoutControlItem4.Text = "حساب تفضیل مالیات دریافتنی(خرید و برگشت از خرید)"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(283, 17)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.AvarezInAccountCodeCMB
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 47)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(634, 26)
        Me.LayoutControlItem5.Text = "حساب تفضیل عوارض دریافتنی(خرید و برگشت از خرید)"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(283, 17)
        '
        'SimpleLabelItem1
        '
        Me.SimpleLabelItem1.AllowHotTrack = False
        Me.SimpleLabelItem1.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.SimpleLabelItem1.AppearanceItemCaption.Options.UseForeColor = True
        Me.SimpleLabelItem1.Location = New System.Drawing.Point(0, 0)
        Me.SimpleLabelItem1.Name = "SimpleLabelItem1"
        Me.SimpleLabelItem1.Size = New System.Drawing.Size(1223, 21)
        Me.SimpleLabelItem1.Text = "در تنظیم حساب های پیش فرض دقت نمایید زیرا در گزارشات آتی تاثیر گذار خواهد بود.پی" &
    "شنهاد میگردد در صورت عدم نیاز در حالت پیش فرض باقی بمانند."
        Me.SimpleLabelItem1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.SimpleLabelItem1.TextSize = New System.Drawing.Size(712, 17)
        '
        'SimpleLabelItem2
        '
        Me.SimpleLabelItem2.AllowHotTrack = False
        Me.SimpleLabelItem2.AppearanceItemCaption.ForeColor = System.Drawing.Color.Red
        Me.SimpleLabelItem2.AppearanceItemCaption.Options.UseForeColor = True
        Me.SimpleLabelItem2.Location = New System.Drawing.Point(0, 490)
        Me.SimpleLabelItem2.Name = "SimpleLabelItem2"
        Me.SimpleLabelItem2.Size = New System.Drawing.Size(1223, 21)
        Me.SimpleLabelItem2.Text = "در صورت تغییر در حساب ها می بایست حتما از نرم افزار خارج شده و مجدد وارد شوید ، " &
    "در صورتیکه دارای کاربر شبکه هستید نیز باید نرم افزار را مجدد راه اندازی کنند."
        Me.SimpleLabelItem2.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.SimpleLabelItem2.TextSize = New System.Drawing.Size(795, 17)
        '
        'ReceivableDefaultMoeinCodeCMB
        '
        Me.ReceivableDefaultMoeinCodeCMB.Location = New System.Drawing.Point(646, 163)
        Me.ReceivableDefaultMoeinCodeCMB.Name = "ReceivableDefaultMoeinCodeCMB"
        Me.ReceivableDefaultMoeinCodeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.ReceivableDefaultMoeinCodeCMB.Properties.PopupView = Me.GridView3
        Me.ReceivableDefaultMoeinCodeCMB.Size = New System.Drawing.Size(299, 22)
        Me.ReceivableDefaultMoeinCodeCMB.StyleController = Me.MainLayout
        Me.ReceivableDefaultMoeinCodeCMB.TabIndex = 15
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.ReceivableDefaultMoeinCodeCMB
        Me.LayoutControlItem12.Location = New System.Drawing.Point(634, 151)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(589, 26)
        Me.LayoutControlItem12.Text = "حساب معین پیش فرض در اسناد پرداختی به اشخاص"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(283, 17)
        '
        'GridView3
        '
        Me.GridView3.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'PayableDefaultMoeinCodeCMB
        '
        Me.PayableDefaultMoeinCodeCMB.Location = New System.Drawing.Point(12, 163)
        Me.PayableDefaultMoeinCodeCMB.Name = "PayableDefaultMoeinCodeCMB"
        Me.PayableDefaultMoeinCodeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete)})
        Me.PayableDefaultMoeinCodeCMB.Properties.PopupView = Me.GridView4
        Me.PayableDefaultMoeinCodeCMB.Size = New System.Drawing.Size(344, 22)
        Me.PayableDefaultMoeinCodeCMB.StyleController = Me.MainLayout
        Me.PayableDefaultMoeinCodeCMB.TabIndex = 16
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.PayableDefaultMoeinCodeCMB
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 151)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(634, 26)
        Me.LayoutControlItem13.Text = "حساب معین پیش فرض در اسناد دریافتی از اشخاص"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(283, 17)
        '
        'GridView4
        '
        Me.GridView4.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView4.OptionsView.ShowGroupPanel = False
        '
        'DefaultAccountsSettingForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1243, 571)
        Me.Controls.Add(Me.MainLayout)
        Me.Name = "DefaultAccountsSettingForm"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Text = "تنظیم حساب های پیش فرض"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.IncomeDefaultMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit8View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CostDefaultMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit7View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AvarezOutAccountCodeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit6View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AvarezOutMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit5View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaliatOutAccountCodeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit4View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaliatOutMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit3View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AvarezInAccountCodeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit2View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaliatInAccountCodeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AvarezInMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MaliatInMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleLabelItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReceivableDefaultMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PayableDefaultMoeinCodeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents BtnSave As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents MaliatInMoeinCodeCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents AvarezInMoeinCodeCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents IncomeDefaultMoeinCodeCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit8View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CostDefaultMoeinCodeCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit7View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents AvarezOutAccountCodeCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit6View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents AvarezOutMoeinCodeCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit5View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents MaliatOutAccountCodeCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit4View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents MaliatOutMoeinCodeCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit3View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents AvarezInAccountCodeCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit2View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents MaliatInAccountCodeCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SimpleLabelItem1 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents SimpleLabelItem2 As DevExpress.XtraLayout.SimpleLabelItem
    Friend WithEvents PayableDefaultMoeinCodeCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ReceivableDefaultMoeinCodeCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
End Class
