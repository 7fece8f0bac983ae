<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GridLayoutManagerCTRL
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GridLayoutManagerCTRL))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New CustomMenuStrip()
        Me.RefreshM = New System.Windows.Forms.ToolStripMenuItem()
        Me.LayoutsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreLayoutM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.LayoutManagerM = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridSettingM = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetailSeperator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportM = New System.Windows.Forms.ToolStripMenuItem()
        Me.بهاكسلToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.بازکردنتمامردیفهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.بستنتمامردیفهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintLayOutList = New System.Windows.Forms.ToolStripComboBox()
        Me.PrintPreViewM = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuickPrintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintM = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrintLayoutManagerM = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterM = New System.Windows.Forms.ToolStripMenuItem()
        Me.فیلترآزادToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ذخیرهفیلترفعلیToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.مدیریتفیلترهاToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpM = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshM, Me.LayoutsToolStripMenuItem, Me.PrintMenuItem, Me.FilterM, Me.HelpM})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.ShowItemToolTips = True
        '
        'RefreshM
        '
        Me.RefreshM.Image = My.Resources.SychronizeListHS
        resources.ApplyResources(Me.RefreshM, "RefreshM")
        Me.RefreshM.Name = "RefreshM"
        '
        'LayoutsToolStripMenuItem
        '
        Me.LayoutsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RestoreLayoutM, Me.ToolStripSeparator1, Me.LayoutManagerM, Me.GridSettingM, Me.DetailSeperator, Me.ExportM, Me.ToolStripMenuItem1, Me.بازکردنتمامردیفهاToolStripMenuItem, Me.بستنتمامردیفهاToolStripMenuItem})
        Me.LayoutsToolStripMenuItem.Image = My.Resources.GridLayoutManager
        resources.ApplyResources(Me.LayoutsToolStripMenuItem, "LayoutsToolStripMenuItem")
        Me.LayoutsToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.MatchOnly
        Me.LayoutsToolStripMenuItem.Name = "LayoutsToolStripMenuItem"
        '
        'RestoreLayoutM
        '
        Me.RestoreLayoutM.Image = My.Resources.OpenSelectedItemHS
        Me.RestoreLayoutM.Name = "RestoreLayoutM"
        resources.ApplyResources(Me.RestoreLayoutM, "RestoreLayoutM")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'LayoutManagerM
        '
        Me.LayoutManagerM.Image = My.Resources.LegendHS
        Me.LayoutManagerM.Name = "LayoutManagerM"
        resources.ApplyResources(Me.LayoutManagerM, "LayoutManagerM")
        '
        'GridSettingM
        '
        Me.GridSettingM.Image = My.Resources.repair
        Me.GridSettingM.Name = "GridSettingM"
        resources.ApplyResources(Me.GridSettingM, "GridSettingM")
        '
        'DetailSeperator
        '
        Me.DetailSeperator.Name = "DetailSeperator"
        resources.ApplyResources(Me.DetailSeperator, "DetailSeperator")
        '
        'ExportM
        '
        Me.ExportM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.بهاكسلToolStripMenuItem, Me.WordToolStripMenuItem, Me.PDFToolStripMenuItem})
        Me.ExportM.Name = "ExportM"
        resources.ApplyResources(Me.ExportM, "ExportM")
        '
        'بهاكسلToolStripMenuItem
        '
        Me.بهاكسلToolStripMenuItem.Name = "بهاكسلToolStripMenuItem"
        resources.ApplyResources(Me.بهاكسلToolStripMenuItem, "بهاكسلToolStripMenuItem")
        '
        'WordToolStripMenuItem
        '
        Me.WordToolStripMenuItem.Name = "WordToolStripMenuItem"
        resources.ApplyResources(Me.WordToolStripMenuItem, "WordToolStripMenuItem")
        '
        'PDFToolStripMenuItem
        '
        Me.PDFToolStripMenuItem.Name = "PDFToolStripMenuItem"
        resources.ApplyResources(Me.PDFToolStripMenuItem, "PDFToolStripMenuItem")
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        resources.ApplyResources(Me.ToolStripMenuItem1, "ToolStripMenuItem1")
        '
        'بازکردنتمامردیفهاToolStripMenuItem
        '
        Me.بازکردنتمامردیفهاToolStripMenuItem.Name = "بازکردنتمامردیفهاToolStripMenuItem"
        resources.ApplyResources(Me.بازکردنتمامردیفهاToolStripMenuItem, "بازکردنتمامردیفهاToolStripMenuItem")
        '
        'بستنتمامردیفهاToolStripMenuItem
        '
        Me.بستنتمامردیفهاToolStripMenuItem.Name = "بستنتمامردیفهاToolStripMenuItem"
        resources.ApplyResources(Me.بستنتمامردیفهاToolStripMenuItem, "بستنتمامردیفهاToolStripMenuItem")
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintLayOutList, Me.PrintPreViewM, Me.QuickPrintM, Me.PrintM, Me.ToolStripMenuItem3, Me.PrintLayoutManagerM})
        Me.PrintMenuItem.Image = My.Resources.PrintHS
        resources.ApplyResources(Me.PrintMenuItem, "PrintMenuItem")
        Me.PrintMenuItem.Name = "PrintMenuItem"
        '
        'PrintLayOutList
        '
        Me.PrintLayOutList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PrintLayOutList.Name = "PrintLayOutList"
        resources.ApplyResources(Me.PrintLayOutList, "PrintLayOutList")
        '
        'PrintPreViewM
        '
        Me.PrintPreViewM.Image = My.Resources.PrintPreviewHS
        Me.PrintPreViewM.Name = "PrintPreViewM"
        resources.ApplyResources(Me.PrintPreViewM, "PrintPreViewM")
        '
        'QuickPrintM
        '
        Me.QuickPrintM.Image = My.Resources.PrintHS
        Me.QuickPrintM.Name = "QuickPrintM"
        resources.ApplyResources(Me.QuickPrintM, "QuickPrintM")
        '
        'PrintM
        '
        Me.PrintM.Image = My.Resources.PrintHS
        Me.PrintM.Name = "PrintM"
        resources.ApplyResources(Me.PrintM, "PrintM")
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        resources.ApplyResources(Me.ToolStripMenuItem3, "ToolStripMenuItem3")
        '
        'PrintLayoutManagerM
        '
        Me.PrintLayoutManagerM.Image = My.Resources.LegendHS
        Me.PrintLayoutManagerM.Name = "PrintLayoutManagerM"
        resources.ApplyResources(Me.PrintLayoutManagerM, "PrintLayoutManagerM")
        '
        'FilterM
        '
        Me.FilterM.BackColor = System.Drawing.Color.Transparent
        Me.FilterM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.فیلترآزادToolStripMenuItem1, Me.ToolStripSeparator2, Me.ذخیرهفیلترفعلیToolStripMenuItem, Me.مدیریتفیلترهاToolStripMenuItem})
        Me.FilterM.Image = My.Resources.PrintPreviewHS
        resources.ApplyResources(Me.FilterM, "FilterM")
        Me.FilterM.Name = "FilterM"
        '
        'فیلترآزادToolStripMenuItem1
        '
        Me.فیلترآزادToolStripMenuItem1.CheckOnClick = True
        Me.فیلترآزادToolStripMenuItem1.Name = "فیلترآزادToolStripMenuItem1"
        resources.ApplyResources(Me.فیلترآزادToolStripMenuItem1, "فیلترآزادToolStripMenuItem1")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'ذخیرهفیلترفعلیToolStripMenuItem
        '
        Me.ذخیرهفیلترفعلیToolStripMenuItem.Name = "ذخیرهفیلترفعلیToolStripMenuItem"
        resources.ApplyResources(Me.ذخیرهفیلترفعلیToolStripMenuItem, "ذخیرهفیلترفعلیToolStripMenuItem")
        '
        'مدیریتفیلترهاToolStripMenuItem
        '
        Me.مدیریتفیلترهاToolStripMenuItem.Name = "مدیریتفیلترهاToolStripMenuItem"
        resources.ApplyResources(Me.مدیریتفیلترهاToolStripMenuItem, "مدیریتفیلترهاToolStripMenuItem")
        '
        'HelpM
        '
        Me.HelpM.Image = My.Resources.icon_question_8
        Me.HelpM.Name = "HelpM"
        resources.ApplyResources(Me.HelpM, "HelpM")
        '
        'GridLayoutManagerCTRL
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "GridLayoutManagerCTRL"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As CustomMenuStrip
    Friend WithEvents LayoutManagerM As Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreLayoutM As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As Windows.Forms.ToolStripSeparator
    Friend WithEvents GridSettingM As Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreViewM As Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintM As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As Windows.Forms.ToolStripSeparator
    Friend WithEvents QuickPrintM As Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintLayoutManagerM As Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilterM As Windows.Forms.ToolStripMenuItem
    Public WithEvents PrintLayOutList As Windows.Forms.ToolStripComboBox
    Private WithEvents PrintMenuItem As Windows.Forms.ToolStripMenuItem
    Private WithEvents LayoutsToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Private WithEvents RefreshM As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ذخیرهفیلترفعلیToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents مدیریتفیلترهاToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents فیلترآزادToolStripMenuItem1 As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As Windows.Forms.ToolTip
    Friend WithEvents DetailSeperator As Windows.Forms.ToolStripSeparator
    Friend WithEvents بازکردنتمامردیفهاToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents بستنتمامردیفهاToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportM As Windows.Forms.ToolStripMenuItem
    Friend WithEvents بهاكسلToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As Windows.Forms.ToolStripSeparator
    Friend WithEvents WordToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents PDFToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpM As Windows.Forms.ToolStripMenuItem


End Class
