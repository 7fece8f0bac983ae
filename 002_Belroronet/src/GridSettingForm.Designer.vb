<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GridSettingForm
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
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GridSettingForm))
		Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
		Me.GridPropertyGrid = New System.Windows.Forms.PropertyGrid()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.DefaultSettingPrintBTN = New DevExpress.XtraEditors.SimpleButton()
		Me.SimpleButton3 = New DevExpress.XtraEditors.SimpleButton()
		Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
		Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
		Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
		Me.AllowColumnSizingChk = New System.Windows.Forms.CheckBox()
		Me.AllowRowSizingChk = New System.Windows.Forms.CheckBox()
		Me.AutoRowHeightChk = New System.Windows.Forms.CheckBox()
		Me.AutoColumnWidthChk = New System.Windows.Forms.CheckBox()
		Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
		Me.ColumnsList = New System.Windows.Forms.ListBox()
		Me.PropertyTabs = New System.Windows.Forms.TabControl()
		Me.CellsTab = New System.Windows.Forms.TabPage()
		Me.CollPropertyGrid = New System.Windows.Forms.PropertyGrid()
		Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
		Me.SummaryList = New System.Windows.Forms.ListBox()
		Me.SummaryPropertyGrid = New System.Windows.Forms.PropertyGrid()
		Me.FontDialog1 = New System.Windows.Forms.FontDialog()
		Me.SummaryTab = New System.Windows.Forms.TabControl()
		Me.TabPage1 = New System.Windows.Forms.TabPage()
		Me.TabPage2 = New System.Windows.Forms.TabPage()
		Me.TabPage3 = New System.Windows.Forms.TabPage()
		Me.FormCustomiser1 = New PelvaVel.FormCustomiser()
		Me.SimpleButton5 = New DevExpress.XtraEditors.SimpleButton()
		CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SplitContainer2.Panel1.SuspendLayout()
		Me.SplitContainer2.Panel2.SuspendLayout()
		Me.SplitContainer2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SplitContainer1.Panel1.SuspendLayout()
		Me.SplitContainer1.Panel2.SuspendLayout()
		Me.SplitContainer1.SuspendLayout()
		Me.PropertyTabs.SuspendLayout()
		Me.CellsTab.SuspendLayout()
		CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SplitContainer3.Panel1.SuspendLayout()
		Me.SplitContainer3.Panel2.SuspendLayout()
		Me.SplitContainer3.SuspendLayout()
		Me.SummaryTab.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.TabPage3.SuspendLayout()
		Me.SuspendLayout()
		'
		'SplitContainer2
		'
		resources.ApplyResources(Me.SplitContainer2, "SplitContainer2")
		Me.SplitContainer2.Name = "SplitContainer2"
		'
		'SplitContainer2.Panel1
		'
		Me.SplitContainer2.Panel1.Controls.Add(Me.GridPropertyGrid)
		resources.ApplyResources(Me.SplitContainer2.Panel1, "SplitContainer2.Panel1")
		'
		'SplitContainer2.Panel2
		'
		Me.SplitContainer2.Panel2.Controls.Add(Me.GroupBox1)
		resources.ApplyResources(Me.SplitContainer2.Panel2, "SplitContainer2.Panel2")
		'
		'GridPropertyGrid
		'
		resources.ApplyResources(Me.GridPropertyGrid, "GridPropertyGrid")
		Me.GridPropertyGrid.Name = "GridPropertyGrid"
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.SimpleButton5)
		Me.GroupBox1.Controls.Add(Me.DefaultSettingPrintBTN)
		Me.GroupBox1.Controls.Add(Me.SimpleButton3)
		Me.GroupBox1.Controls.Add(Me.SimpleButton4)
		Me.GroupBox1.Controls.Add(Me.SimpleButton2)
		Me.GroupBox1.Controls.Add(Me.SimpleButton1)
		Me.GroupBox1.Controls.Add(Me.AllowColumnSizingChk)
		Me.GroupBox1.Controls.Add(Me.AllowRowSizingChk)
		Me.GroupBox1.Controls.Add(Me.AutoRowHeightChk)
		Me.GroupBox1.Controls.Add(Me.AutoColumnWidthChk)
		resources.ApplyResources(Me.GroupBox1, "GroupBox1")
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.TabStop = False
		'
		'DefaultSettingPrintBTN
		'
		resources.ApplyResources(Me.DefaultSettingPrintBTN, "DefaultSettingPrintBTN")
		Me.DefaultSettingPrintBTN.Name = "DefaultSettingPrintBTN"
		'
		'SimpleButton3
		'
		resources.ApplyResources(Me.SimpleButton3, "SimpleButton3")
		Me.SimpleButton3.Name = "SimpleButton3"
		'
		'SimpleButton4
		'
		resources.ApplyResources(Me.SimpleButton4, "SimpleButton4")
		Me.SimpleButton4.Name = "SimpleButton4"
		'
		'SimpleButton2
		'
		resources.ApplyResources(Me.SimpleButton2, "SimpleButton2")
		Me.SimpleButton2.Name = "SimpleButton2"
		'
		'SimpleButton1
		'
		resources.ApplyResources(Me.SimpleButton1, "SimpleButton1")
		Me.SimpleButton1.Name = "SimpleButton1"
		'
		'AllowColumnSizingChk
		'
		resources.ApplyResources(Me.AllowColumnSizingChk, "AllowColumnSizingChk")
		Me.AllowColumnSizingChk.Name = "AllowColumnSizingChk"
		Me.AllowColumnSizingChk.UseVisualStyleBackColor = True
		'
		'AllowRowSizingChk
		'
		resources.ApplyResources(Me.AllowRowSizingChk, "AllowRowSizingChk")
		Me.AllowRowSizingChk.Name = "AllowRowSizingChk"
		Me.AllowRowSizingChk.UseVisualStyleBackColor = True
		'
		'AutoRowHeightChk
		'
		resources.ApplyResources(Me.AutoRowHeightChk, "AutoRowHeightChk")
		Me.AutoRowHeightChk.Name = "AutoRowHeightChk"
		Me.AutoRowHeightChk.UseVisualStyleBackColor = True
		'
		'AutoColumnWidthChk
		'
		resources.ApplyResources(Me.AutoColumnWidthChk, "AutoColumnWidthChk")
		Me.AutoColumnWidthChk.Name = "AutoColumnWidthChk"
		Me.AutoColumnWidthChk.UseVisualStyleBackColor = True
		'
		'SplitContainer1
		'
		resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
		Me.SplitContainer1.Name = "SplitContainer1"
		'
		'SplitContainer1.Panel1
		'
		Me.SplitContainer1.Panel1.Controls.Add(Me.ColumnsList)
		resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
		'
		'SplitContainer1.Panel2
		'
		Me.SplitContainer1.Panel2.Controls.Add(Me.PropertyTabs)
		resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
		'
		'ColumnsList
		'
		resources.ApplyResources(Me.ColumnsList, "ColumnsList")
		Me.ColumnsList.FormattingEnabled = True
		Me.ColumnsList.Name = "ColumnsList"
		Me.ColumnsList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		'
		'PropertyTabs
		'
		Me.PropertyTabs.Controls.Add(Me.CellsTab)
		resources.ApplyResources(Me.PropertyTabs, "PropertyTabs")
		Me.PropertyTabs.Name = "PropertyTabs"
		Me.PropertyTabs.SelectedIndex = 0
		'
		'CellsTab
		'
		Me.CellsTab.Controls.Add(Me.CollPropertyGrid)
		resources.ApplyResources(Me.CellsTab, "CellsTab")
		Me.CellsTab.Name = "CellsTab"
		Me.CellsTab.UseVisualStyleBackColor = True
		'
		'CollPropertyGrid
		'
		resources.ApplyResources(Me.CollPropertyGrid, "CollPropertyGrid")
		Me.CollPropertyGrid.Name = "CollPropertyGrid"
		'
		'SplitContainer3
		'
		resources.ApplyResources(Me.SplitContainer3, "SplitContainer3")
		Me.SplitContainer3.Name = "SplitContainer3"
		'
		'SplitContainer3.Panel1
		'
		Me.SplitContainer3.Panel1.Controls.Add(Me.SummaryList)
		resources.ApplyResources(Me.SplitContainer3.Panel1, "SplitContainer3.Panel1")
		'
		'SplitContainer3.Panel2
		'
		Me.SplitContainer3.Panel2.Controls.Add(Me.SummaryPropertyGrid)
		resources.ApplyResources(Me.SplitContainer3.Panel2, "SplitContainer3.Panel2")
		'
		'SummaryList
		'
		resources.ApplyResources(Me.SummaryList, "SummaryList")
		Me.SummaryList.FormattingEnabled = True
		Me.SummaryList.Name = "SummaryList"
		Me.SummaryList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		'
		'SummaryPropertyGrid
		'
		resources.ApplyResources(Me.SummaryPropertyGrid, "SummaryPropertyGrid")
		Me.SummaryPropertyGrid.Name = "SummaryPropertyGrid"
		'
		'SummaryTab
		'
		resources.ApplyResources(Me.SummaryTab, "SummaryTab")
		Me.SummaryTab.Controls.Add(Me.TabPage1)
		Me.SummaryTab.Controls.Add(Me.TabPage2)
		Me.SummaryTab.Controls.Add(Me.TabPage3)
		Me.SummaryTab.Name = "SummaryTab"
		Me.SummaryTab.SelectedIndex = 0
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.SplitContainer2)
		resources.ApplyResources(Me.TabPage1, "TabPage1")
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.UseVisualStyleBackColor = True
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.SplitContainer1)
		resources.ApplyResources(Me.TabPage2, "TabPage2")
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.UseVisualStyleBackColor = True
		'
		'TabPage3
		'
		Me.TabPage3.Controls.Add(Me.SplitContainer3)
		resources.ApplyResources(Me.TabPage3, "TabPage3")
		Me.TabPage3.Name = "TabPage3"
		Me.TabPage3.UseVisualStyleBackColor = True
		'
		'FormCustomiser1
		'
		Me.FormCustomiser1.MainForm = Me
		'
		'SimpleButton5
		'
		resources.ApplyResources(Me.SimpleButton5, "SimpleButton5")
		Me.SimpleButton5.Name = "SimpleButton5"
		'
		'GridSettingForm
		'
		Me.Appearance.Options.UseFont = True
		resources.ApplyResources(Me, "$this")
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
		Me.Controls.Add(Me.SummaryTab)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "GridSettingForm"
		Me.ShowIcon = False
		Me.SplitContainer2.Panel1.ResumeLayout(False)
		Me.SplitContainer2.Panel2.ResumeLayout(False)
		CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SplitContainer2.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.SplitContainer1.Panel1.ResumeLayout(False)
		Me.SplitContainer1.Panel2.ResumeLayout(False)
		CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SplitContainer1.ResumeLayout(False)
		Me.PropertyTabs.ResumeLayout(False)
		Me.CellsTab.ResumeLayout(False)
		Me.SplitContainer3.Panel1.ResumeLayout(False)
		Me.SplitContainer3.Panel2.ResumeLayout(False)
		CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SplitContainer3.ResumeLayout(False)
		Me.SummaryTab.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage2.ResumeLayout(False)
		Me.TabPage3.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents FontDialog1 As FontDialog
    Friend WithEvents SummaryTab As TabControl
    Friend WithEvents TabPage1 As TabPage
	Friend WithEvents GridPropertyGrid As System.Windows.Forms.PropertyGrid
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents AllowColumnSizingChk As System.Windows.Forms.CheckBox
	Friend WithEvents AllowRowSizingChk As System.Windows.Forms.CheckBox
	Friend WithEvents AutoRowHeightChk As System.Windows.Forms.CheckBox
	Friend WithEvents AutoColumnWidthChk As System.Windows.Forms.CheckBox
	Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
	Friend WithEvents ColumnsList As System.Windows.Forms.ListBox
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents PropertyTabs As TabControl
    Friend WithEvents CellsTab As TabPage
    Friend WithEvents CollPropertyGrid As PropertyGrid
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents SplitContainer2 As SplitContainer
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents SplitContainer3 As SplitContainer
    Friend WithEvents SummaryList As ListBox
    Friend WithEvents SummaryPropertyGrid As PropertyGrid
    Friend WithEvents DefaultSettingPrintBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
End Class
