<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GroupFilterForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GroupFilterForm))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New DevExpress.XtraEditors.SimpleButton()
        Me.Cancel_Button = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupListPNL = New DevExpress.XtraEditors.PanelControl()
        Me.GroupList = New System.Windows.Forms.CheckedListBox()
        Me.GroupLikePNL = New DevExpress.XtraEditors.PanelControl()
        Me.GroupLikeOpt = New System.Windows.Forms.RadioButton()
        Me.LikeBox = New DevExpress.XtraEditors.TextEdit()
        Me.LikeCMB = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GroupListOpt = New System.Windows.Forms.RadioButton()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.GroupListPNL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupListPNL.SuspendLayout()
        CType(Me.GroupLikePNL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupLikePNL.SuspendLayout()
        CType(Me.LikeBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LikeCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.ImageOptions.Image = My.Resources.Resources.save_share
        Me.OK_Button.ImageOptions.ImageIndex = CType(resources.GetObject("OK_Button.ImageOptions.ImageIndex"), Integer)
        Me.OK_Button.ImageOptions.SvgImage = CType(resources.GetObject("OK_Button.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.ImageOptions.Image = My.Resources.Resources._exit
        Me.Cancel_Button.ImageOptions.ImageIndex = CType(resources.GetObject("Cancel_Button.ImageOptions.ImageIndex"), Integer)
        Me.Cancel_Button.ImageOptions.SvgImage = CType(resources.GetObject("Cancel_Button.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'GroupListPNL
        '
        resources.ApplyResources(Me.GroupListPNL, "GroupListPNL")
        Me.GroupListPNL.Controls.Add(Me.GroupList)
        Me.GroupListPNL.Name = "GroupListPNL"
        '
        'GroupList
        '
        resources.ApplyResources(Me.GroupList, "GroupList")
        Me.GroupList.CheckOnClick = True
        Me.GroupList.FormattingEnabled = True
        Me.GroupList.Name = "GroupList"
        '
        'GroupLikePNL
        '
        resources.ApplyResources(Me.GroupLikePNL, "GroupLikePNL")
        Me.GroupLikePNL.Controls.Add(Me.LikeBox)
        Me.GroupLikePNL.Controls.Add(Me.LikeCMB)
        Me.GroupLikePNL.Name = "GroupLikePNL"
        '
        'GroupLikeOpt
        '
        resources.ApplyResources(Me.GroupLikeOpt, "GroupLikeOpt")
        Me.GroupLikeOpt.Name = "GroupLikeOpt"
        Me.GroupLikeOpt.UseVisualStyleBackColor = True
        '
        'LikeBox
        '
        resources.ApplyResources(Me.LikeBox, "LikeBox")
        Me.LikeBox.Name = "LikeBox"
        Me.LikeBox.Properties.AccessibleDescription = resources.GetString("LikeBox.Properties.AccessibleDescription")
        Me.LikeBox.Properties.AccessibleName = resources.GetString("LikeBox.Properties.AccessibleName")
        Me.LikeBox.Properties.AutoHeight = CType(resources.GetObject("LikeBox.Properties.AutoHeight"), Boolean)
        Me.LikeBox.Properties.Mask.AutoComplete = CType(resources.GetObject("LikeBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.LikeBox.Properties.Mask.BeepOnError = CType(resources.GetObject("LikeBox.Properties.Mask.BeepOnError"), Boolean)
        Me.LikeBox.Properties.Mask.EditMask = resources.GetString("LikeBox.Properties.Mask.EditMask")
        Me.LikeBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("LikeBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.LikeBox.Properties.Mask.MaskType = CType(resources.GetObject("LikeBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.LikeBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("LikeBox.Properties.Mask.PlaceHolder"), System.Char)
        Me.LikeBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("LikeBox.Properties.Mask.SaveLiteral"), Boolean)
        Me.LikeBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("LikeBox.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.LikeBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("LikeBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.LikeBox.Properties.NullValuePrompt = resources.GetString("LikeBox.Properties.NullValuePrompt")
        Me.LikeBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("LikeBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'LikeCMB
        '
        resources.ApplyResources(Me.LikeCMB, "LikeCMB")
        Me.LikeCMB.Name = "LikeCMB"
        Me.LikeCMB.Properties.AccessibleDescription = resources.GetString("LikeCMB.Properties.AccessibleDescription")
        Me.LikeCMB.Properties.AccessibleName = resources.GetString("LikeCMB.Properties.AccessibleName")
        Me.LikeCMB.Properties.AutoHeight = CType(resources.GetObject("LikeCMB.Properties.AutoHeight"), Boolean)
        Me.LikeCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("LikeCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.LikeCMB.Properties.Items.AddRange(New Object() {resources.GetString("LikeCMB.Properties.Items"), resources.GetString("LikeCMB.Properties.Items1")})
        Me.LikeCMB.Properties.NullValuePrompt = resources.GetString("LikeCMB.Properties.NullValuePrompt")
        Me.LikeCMB.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("LikeCMB.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'GroupListOpt
        '
        resources.ApplyResources(Me.GroupListOpt, "GroupListOpt")
        Me.GroupListOpt.Checked = True
        Me.GroupListOpt.Name = "GroupListOpt"
        Me.GroupListOpt.TabStop = True
        Me.GroupListOpt.UseVisualStyleBackColor = True
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'GroupFilterForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Appearance.FontSizeDelta = CType(resources.GetObject("GroupFilterForm.Appearance.FontSizeDelta"), Integer)
        Me.Appearance.FontStyleDelta = CType(resources.GetObject("GroupFilterForm.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.Appearance.GradientMode = CType(resources.GetObject("GroupFilterForm.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.Appearance.Image = CType(resources.GetObject("GroupFilterForm.Appearance.Image"), System.Drawing.Image)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.GroupListOpt)
        Me.Controls.Add(Me.GroupLikeOpt)
        Me.Controls.Add(Me.GroupLikePNL)
        Me.Controls.Add(Me.GroupListPNL)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "GroupFilterForm"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.GroupListPNL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupListPNL.ResumeLayout(False)
        CType(Me.GroupLikePNL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupLikePNL.ResumeLayout(False)
        Me.GroupLikePNL.PerformLayout()
        CType(Me.LikeBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LikeCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Cancel_Button As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupListPNL As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GroupList As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupLikePNL As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LikeBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LikeCMB As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents GroupListOpt As System.Windows.Forms.RadioButton
    Friend WithEvents GroupLikeOpt As System.Windows.Forms.RadioButton
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
End Class
