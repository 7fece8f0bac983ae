<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TreeListLayoutManagerCTRL
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New Belroro.net.CustomMenuStrip()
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
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshM, Me.LayoutsToolStripMenuItem, Me.PrintMenuItem, Me.FilterM})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.ShowItemToolTips = True
        Me.MenuStrip1.Size = New System.Drawing.Size(150, 28)
        Me.MenuStrip1.TabIndex = 0
        '
        'RefreshM
        '
        Me.RefreshM.Image = My.Resources.Resources.SychronizeListHS
        Me.RefreshM.Name = "RefreshM"
        Me.RefreshM.Size = New System.Drawing.Size(32, 24)
        '
        'LayoutsToolStripMenuItem
        '
        Me.LayoutsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RestoreLayoutM, Me.ToolStripSeparator1, Me.LayoutManagerM, Me.GridSettingM, Me.DetailSeperator, Me.ExportM, Me.ToolStripMenuItem1, Me.بازکردنتمامردیفهاToolStripMenuItem, Me.بستنتمامردیفهاToolStripMenuItem})
        Me.LayoutsToolStripMenuItem.Image = My.Resources.Resources.GridLayoutManager
        Me.LayoutsToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.MatchOnly
        Me.LayoutsToolStripMenuItem.Name = "LayoutsToolStripMenuItem"
        Me.LayoutsToolStripMenuItem.Size = New System.Drawing.Size(32, 24)
        '
        'RestoreLayoutM
        '
        Me.RestoreLayoutM.Image = My.Resources.Resources.OpenSelectedItemHS
        Me.RestoreLayoutM.Name = "RestoreLayoutM"
        Me.RestoreLayoutM.Size = New System.Drawing.Size(75, 26)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(72, 6)
        '
        'LayoutManagerM
        '
        Me.LayoutManagerM.Image = My.Resources.Resources.LegendHS
        Me.LayoutManagerM.Name = "LayoutManagerM"
        Me.LayoutManagerM.Size = New System.Drawing.Size(75, 26)
        '
        'GridSettingM
        '
        Me.GridSettingM.Image = My.Resources.Resources.repair
        Me.GridSettingM.Name = "GridSettingM"
        Me.GridSettingM.Size = New System.Drawing.Size(75, 26)
        '
        'DetailSeperator
        '
        Me.DetailSeperator.Name = "DetailSeperator"
        Me.DetailSeperator.Size = New System.Drawing.Size(72, 6)
        '
        'ExportM
        '
        Me.ExportM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.بهاكسلToolStripMenuItem, Me.WordToolStripMenuItem, Me.PDFToolStripMenuItem})
        Me.ExportM.Name = "ExportM"
        Me.ExportM.Size = New System.Drawing.Size(75, 26)
        '
        'بهاكسلToolStripMenuItem
        '
        Me.بهاكسلToolStripMenuItem.Name = "بهاكسلToolStripMenuItem"
        Me.بهاكسلToolStripMenuItem.Size = New System.Drawing.Size(75, 26)
        '
        'WordToolStripMenuItem
        '
        Me.WordToolStripMenuItem.Name = "WordToolStripMenuItem"
        Me.WordToolStripMenuItem.Size = New System.Drawing.Size(75, 26)
        '
        'PDFToolStripMenuItem
        '
        Me.PDFToolStripMenuItem.Name = "PDFToolStripMenuItem"
        Me.PDFToolStripMenuItem.Size = New System.Drawing.Size(75, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(72, 6)
        '
        'بازکردنتمامردیفهاToolStripMenuItem
        '
        Me.بازکردنتمامردیفهاToolStripMenuItem.Name = "بازکردنتمامردیفهاToolStripMenuItem"
        Me.بازکردنتمامردیفهاToolStripMenuItem.Size = New System.Drawing.Size(75, 26)
        '
        'بستنتمامردیفهاToolStripMenuItem
        '
        Me.بستنتمامردیفهاToolStripMenuItem.Name = "بستنتمامردیفهاToolStripMenuItem"
        Me.بستنتمامردیفهاToolStripMenuItem.Size = New System.Drawing.Size(75, 26)
        '
        'PrintMenuItem
        '
        Me.PrintMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PrintLayOutList, Me.PrintPreViewM, Me.QuickPrintM, Me.PrintM, Me.ToolStripMenuItem3, Me.PrintLayoutManagerM})
        Me.PrintMenuItem.Image = My.Resources.Resources.PrintHS
        Me.PrintMenuItem.Name = "PrintMenuItem"
        Me.PrintMenuItem.Size = New System.Drawing.Size(32, 24)
        '
        'PrintLayOutList
        '
        Me.PrintLayOutList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PrintLayOutList.Name = "PrintLayOutList"
        Me.PrintLayOutList.Size = New System.Drawing.Size(121, 28)
        '
        'PrintPreViewM
        '
        Me.PrintPreViewM.Image = My.Resources.Resources.PrintPreviewHS
        Me.PrintPreViewM.Name = "PrintPreViewM"
        Me.PrintPreViewM.Size = New System.Drawing.Size(187, 26)
        '
        'QuickPrintM
        '
        Me.QuickPrintM.Image = My.Resources.Resources.PrintHS
        Me.QuickPrintM.Name = "QuickPrintM"
        Me.QuickPrintM.Size = New System.Drawing.Size(187, 26)
        '
        'PrintM
        '
        Me.PrintM.Image = My.Resources.Resources.PrintHS
        Me.PrintM.Name = "PrintM"
        Me.PrintM.Size = New System.Drawing.Size(187, 26)
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(184, 6)
        '
        'PrintLayoutManagerM
        '
        Me.PrintLayoutManagerM.Image = My.Resources.Resources.LegendHS
        Me.PrintLayoutManagerM.Name = "PrintLayoutManagerM"
        Me.PrintLayoutManagerM.Size = New System.Drawing.Size(187, 26)
        '
        'FilterM
        '
        Me.FilterM.BackColor = System.Drawing.Color.Transparent
        Me.FilterM.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.فیلترآزادToolStripMenuItem1, Me.ToolStripSeparator2, Me.ذخیرهفیلترفعلیToolStripMenuItem, Me.مدیریتفیلترهاToolStripMenuItem})
        Me.FilterM.Image = My.Resources.Resources.PrintPreviewHS
        Me.FilterM.Name = "FilterM"
        Me.FilterM.Size = New System.Drawing.Size(32, 24)
        '
        'فیلترآزادToolStripMenuItem1
        '
        Me.فیلترآزادToolStripMenuItem1.CheckOnClick = True
        Me.فیلترآزادToolStripMenuItem1.Name = "فیلترآزادToolStripMenuItem1"
        Me.فیلترآزادToolStripMenuItem1.Size = New System.Drawing.Size(75, 26)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(72, 6)
        '
        'ذخیرهفیلترفعلیToolStripMenuItem
        '
        Me.ذخیرهفیلترفعلیToolStripMenuItem.Name = "ذخیرهفیلترفعلیToolStripMenuItem"
        Me.ذخیرهفیلترفعلیToolStripMenuItem.Size = New System.Drawing.Size(75, 26)
        '
        'مدیریتفیلترهاToolStripMenuItem
        '
        Me.مدیریتفیلترهاToolStripMenuItem.Name = "مدیریتفیلترهاToolStripMenuItem"
        Me.مدیریتفیلترهاToolStripMenuItem.Size = New System.Drawing.Size(75, 26)
        '
        'TreeListLayoutManagerCTRL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "TreeListLayoutManagerCTRL"
        Me.Size = New System.Drawing.Size(150, 30)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents MenuStrip1 As CustomMenuStrip
    Friend WithEvents LayoutManagerM As ToolStripMenuItem
    Friend WithEvents RestoreLayoutM As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents GridSettingM As ToolStripMenuItem
    Friend WithEvents PrintPreViewM As ToolStripMenuItem
    Friend WithEvents PrintM As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents QuickPrintM As ToolStripMenuItem
    Friend WithEvents PrintLayoutManagerM As ToolStripMenuItem
    Friend WithEvents FilterM As ToolStripMenuItem
    Public WithEvents PrintLayOutList As ToolStripComboBox
    Private WithEvents PrintMenuItem As ToolStripMenuItem
    Private WithEvents LayoutsToolStripMenuItem As ToolStripMenuItem
    Private WithEvents RefreshM As ToolStripMenuItem
    Friend WithEvents ذخیرهفیلترفعلیToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents مدیریتفیلترهاToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents فیلترآزادToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents DetailSeperator As ToolStripSeparator
    Friend WithEvents بازکردنتمامردیفهاToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents بستنتمامردیفهاToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExportM As ToolStripMenuItem
    Friend WithEvents بهاكسلToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents WordToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PDFToolStripMenuItem As ToolStripMenuItem
End Class
