<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddScaduleForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AddScaduleForm))
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CommentBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TimeEdit1 = New DevExpress.XtraEditors.TimeEdit()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DateNavigator1 = New DevExpress.XtraScheduler.DateNavigator()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.DateBox = New PelvaVel.DateBoxPro()
        Me.AccountsCmb = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridLookUpEdit1View = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GoodCMB = New DevExpress.XtraEditors.GridLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TitleBox = New DevExpress.XtraEditors.TextEdit()
        Me.UsersCmb = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.TimeEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateNavigator1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AccountsCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GoodCMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TitleBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UsersCmb.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'CommentBox
        '
        resources.ApplyResources(Me.CommentBox, "CommentBox")
        Me.CommentBox.Name = "CommentBox"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'TimeEdit1
        '
        resources.ApplyResources(Me.TimeEdit1, "TimeEdit1")
        Me.TimeEdit1.EnterMoveNextControl = True
        Me.TimeEdit1.Name = "TimeEdit1"
        Me.TimeEdit1.Properties.AccessibleDescription = resources.GetString("TimeEdit1.Properties.AccessibleDescription")
        Me.TimeEdit1.Properties.AccessibleName = resources.GetString("TimeEdit1.Properties.AccessibleName")
        Me.TimeEdit1.Properties.AutoHeight = CType(resources.GetObject("TimeEdit1.Properties.AutoHeight"), Boolean)
        Me.TimeEdit1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TimeEdit1.Properties.Mask.AutoComplete = CType(resources.GetObject("TimeEdit1.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.TimeEdit1.Properties.Mask.BeepOnError = CType(resources.GetObject("TimeEdit1.Properties.Mask.BeepOnError"), Boolean)
        Me.TimeEdit1.Properties.Mask.EditMask = resources.GetString("TimeEdit1.Properties.Mask.EditMask")
        Me.TimeEdit1.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("TimeEdit1.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.TimeEdit1.Properties.Mask.MaskType = CType(resources.GetObject("TimeEdit1.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.TimeEdit1.Properties.Mask.PlaceHolder = CType(resources.GetObject("TimeEdit1.Properties.Mask.PlaceHolder"), Char)
        Me.TimeEdit1.Properties.Mask.SaveLiteral = CType(resources.GetObject("TimeEdit1.Properties.Mask.SaveLiteral"), Boolean)
        Me.TimeEdit1.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("TimeEdit1.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.TimeEdit1.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("TimeEdit1.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.TimeEdit1.Properties.NullValuePrompt = resources.GetString("TimeEdit1.Properties.NullValuePrompt")
        Me.TimeEdit1.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("TimeEdit1.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'DateNavigator1
        '
        resources.ApplyResources(Me.DateNavigator1, "DateNavigator1")
        Me.DateNavigator1.CalendarTimeProperties.AccessibleDescription = resources.GetString("DateNavigator1.CalendarTimeProperties.AccessibleDescription")
        Me.DateNavigator1.CalendarTimeProperties.AccessibleName = resources.GetString("DateNavigator1.CalendarTimeProperties.AccessibleName")
        Me.DateNavigator1.CalendarTimeProperties.AutoHeight = CType(resources.GetObject("DateNavigator1.CalendarTimeProperties.AutoHeight"), Boolean)
        Me.DateNavigator1.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("DateNavigator1.CalendarTimeProperties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.DateNavigator1.CalendarTimeProperties.Mask.AutoComplete = CType(resources.GetObject("DateNavigator1.CalendarTimeProperties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.DateNavigator1.CalendarTimeProperties.Mask.BeepOnError = CType(resources.GetObject("DateNavigator1.CalendarTimeProperties.Mask.BeepOnError"), Boolean)
        Me.DateNavigator1.CalendarTimeProperties.Mask.EditMask = resources.GetString("DateNavigator1.CalendarTimeProperties.Mask.EditMask")
        Me.DateNavigator1.CalendarTimeProperties.Mask.IgnoreMaskBlank = CType(resources.GetObject("DateNavigator1.CalendarTimeProperties.Mask.IgnoreMaskBlank"), Boolean)
        Me.DateNavigator1.CalendarTimeProperties.Mask.MaskType = CType(resources.GetObject("DateNavigator1.CalendarTimeProperties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.DateNavigator1.CalendarTimeProperties.Mask.PlaceHolder = CType(resources.GetObject("DateNavigator1.CalendarTimeProperties.Mask.PlaceHolder"), Char)
        Me.DateNavigator1.CalendarTimeProperties.Mask.SaveLiteral = CType(resources.GetObject("DateNavigator1.CalendarTimeProperties.Mask.SaveLiteral"), Boolean)
        Me.DateNavigator1.CalendarTimeProperties.Mask.ShowPlaceHolders = CType(resources.GetObject("DateNavigator1.CalendarTimeProperties.Mask.ShowPlaceHolders"), Boolean)
        Me.DateNavigator1.CalendarTimeProperties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("DateNavigator1.CalendarTimeProperties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.DateNavigator1.CalendarTimeProperties.NullValuePrompt = resources.GetString("DateNavigator1.CalendarTimeProperties.NullValuePrompt")
        Me.DateNavigator1.CalendarTimeProperties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("DateNavigator1.CalendarTimeProperties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.DateNavigator1.DateTime = New Date(2006, 7, 4, 0, 0, 0, 0)
        Me.DateNavigator1.FirstDayOfWeek = System.DayOfWeek.Saturday
        Me.DateNavigator1.Name = "DateNavigator1"
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'DateBox
        '
        resources.ApplyResources(Me.DateBox, "DateBox")
        Me.DateBox.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.DateBox.Editable = True
        Me.DateBox.EditValue = "1397/08/17"
        Me.DateBox.MiladiDate = New Date(2018, 11, 8, 0, 0, 0, 0)
        Me.DateBox.Name = "DateBox"
        Me.DateBox.ShamsiDate = "1397/08/17"
        '
        'AccountsCmb
        '
        resources.ApplyResources(Me.AccountsCmb, "AccountsCmb")
        Me.AccountsCmb.EnterMoveNextControl = True
        Me.AccountsCmb.Name = "AccountsCmb"
        Me.AccountsCmb.Properties.AccessibleDescription = resources.GetString("AccountsCmb.Properties.AccessibleDescription")
        Me.AccountsCmb.Properties.AccessibleName = resources.GetString("AccountsCmb.Properties.AccessibleName")
        Me.AccountsCmb.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.AccountsCmb.Properties.AutoHeight = CType(resources.GetObject("AccountsCmb.Properties.AutoHeight"), Boolean)
        Me.AccountsCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("AccountsCmb.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.AccountsCmb.Properties.ImmediatePopup = True
        Me.AccountsCmb.Properties.NullText = resources.GetString("AccountsCmb.Properties.NullText")
        Me.AccountsCmb.Properties.NullValuePrompt = resources.GetString("AccountsCmb.Properties.NullValuePrompt")
        Me.AccountsCmb.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("AccountsCmb.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.AccountsCmb.Properties.PopupView = Me.GridLookUpEdit1View
        Me.AccountsCmb.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'GridLookUpEdit1View
        '
        resources.ApplyResources(Me.GridLookUpEdit1View, "GridLookUpEdit1View")
        Me.GridLookUpEdit1View.CustomizationFormBounds = New System.Drawing.Rectangle(904, 441, 216, 178)
        Me.GridLookUpEdit1View.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridLookUpEdit1View.Name = "GridLookUpEdit1View"
        Me.GridLookUpEdit1View.OptionsLayout.StoreAllOptions = True
        Me.GridLookUpEdit1View.OptionsLayout.StoreAppearance = True
        Me.GridLookUpEdit1View.OptionsLayout.StoreDataSettings = False
        Me.GridLookUpEdit1View.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridLookUpEdit1View.OptionsView.ShowGroupPanel = False
        '
        'GoodCMB
        '
        resources.ApplyResources(Me.GoodCMB, "GoodCMB")
        Me.GoodCMB.EnterMoveNextControl = True
        Me.GoodCMB.Name = "GoodCMB"
        Me.GoodCMB.Properties.AccessibleDescription = resources.GetString("GoodCMB.Properties.AccessibleDescription")
        Me.GoodCMB.Properties.AccessibleName = resources.GetString("GoodCMB.Properties.AccessibleName")
        Me.GoodCMB.Properties.AllowNullInput = DevExpress.Utils.DefaultBoolean.[True]
        Me.GoodCMB.Properties.AutoHeight = CType(resources.GetObject("GoodCMB.Properties.AutoHeight"), Boolean)
        Me.GoodCMB.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("GoodCMB.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.GoodCMB.Properties.ImmediatePopup = True
        Me.GoodCMB.Properties.NullText = resources.GetString("GoodCMB.Properties.NullText")
        Me.GoodCMB.Properties.NullValuePrompt = resources.GetString("GoodCMB.Properties.NullValuePrompt")
        Me.GoodCMB.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("GoodCMB.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.GoodCMB.Properties.PopupView = Me.GridView1
        Me.GoodCMB.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.Standard
        '
        'GridView1
        '
        resources.ApplyResources(Me.GridView1, "GridView1")
        Me.GridView1.CustomizationFormBounds = New System.Drawing.Rectangle(904, 441, 216, 178)
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsLayout.StoreAllOptions = True
        Me.GridView1.OptionsLayout.StoreAppearance = True
        Me.GridView1.OptionsLayout.StoreDataSettings = False
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'TitleBox
        '
        resources.ApplyResources(Me.TitleBox, "TitleBox")
        Me.TitleBox.EnterMoveNextControl = True
        Me.TitleBox.Name = "TitleBox"
        Me.TitleBox.Properties.AccessibleDescription = resources.GetString("TitleBox.Properties.AccessibleDescription")
        Me.TitleBox.Properties.AccessibleName = resources.GetString("TitleBox.Properties.AccessibleName")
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
        'UsersCmb
        '
        resources.ApplyResources(Me.UsersCmb, "UsersCmb")
        Me.UsersCmb.EnterMoveNextControl = True
        Me.UsersCmb.Name = "UsersCmb"
        Me.UsersCmb.Properties.AccessibleDescription = resources.GetString("UsersCmb.Properties.AccessibleDescription")
        Me.UsersCmb.Properties.AccessibleName = resources.GetString("UsersCmb.Properties.AccessibleName")
        Me.UsersCmb.Properties.Appearance.FontSizeDelta = CType(resources.GetObject("UsersCmb.Properties.Appearance.FontSizeDelta"), Integer)
        Me.UsersCmb.Properties.Appearance.FontStyleDelta = CType(resources.GetObject("UsersCmb.Properties.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.UsersCmb.Properties.Appearance.GradientMode = CType(resources.GetObject("UsersCmb.Properties.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.UsersCmb.Properties.Appearance.Image = CType(resources.GetObject("UsersCmb.Properties.Appearance.Image"), System.Drawing.Image)
        Me.UsersCmb.Properties.Appearance.Options.UseTextOptions = True
        Me.UsersCmb.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.UsersCmb.Properties.AppearanceDropDown.FontSizeDelta = CType(resources.GetObject("UsersCmb.Properties.AppearanceDropDown.FontSizeDelta"), Integer)
        Me.UsersCmb.Properties.AppearanceDropDown.FontStyleDelta = CType(resources.GetObject("UsersCmb.Properties.AppearanceDropDown.FontStyleDelta"), System.Drawing.FontStyle)
        Me.UsersCmb.Properties.AppearanceDropDown.GradientMode = CType(resources.GetObject("UsersCmb.Properties.AppearanceDropDown.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.UsersCmb.Properties.AppearanceDropDown.Image = CType(resources.GetObject("UsersCmb.Properties.AppearanceDropDown.Image"), System.Drawing.Image)
        Me.UsersCmb.Properties.AppearanceDropDown.Options.UseTextOptions = True
        Me.UsersCmb.Properties.AppearanceDropDown.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.UsersCmb.Properties.AutoHeight = CType(resources.GetObject("UsersCmb.Properties.AutoHeight"), Boolean)
        Me.UsersCmb.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(resources.GetObject("UsersCmb.Properties.Buttons"), DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.UsersCmb.Properties.NullValuePrompt = resources.GetString("UsersCmb.Properties.NullValuePrompt")
        Me.UsersCmb.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("UsersCmb.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        Me.UsersCmb.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = CType(resources.GetObject("CancelBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelBtn.ImageOptions.ImageIndex = CType(resources.GetObject("CancelBtn.ImageOptions.ImageIndex"), Integer)
        Me.CancelBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.CancelBtn.ImageOptions.SvgImage = CType(resources.GetObject("CancelBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.CancelBtn.Name = "CancelBtn"
        '
        'SabtBtn
        '
        resources.ApplyResources(Me.SabtBtn, "SabtBtn")
        Me.SabtBtn.ImageOptions.Image = CType(resources.GetObject("SabtBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.SabtBtn.ImageOptions.ImageIndex = CType(resources.GetObject("SabtBtn.ImageOptions.ImageIndex"), Integer)
        Me.SabtBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
        Me.SabtBtn.ImageOptions.SvgImage = CType(resources.GetObject("SabtBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.SabtBtn.Name = "SabtBtn"
        '
        'AddScaduleForm
        '
        resources.ApplyResources(Me, "$this")
        Me.Appearance.FontSizeDelta = CType(resources.GetObject("AddScaduleForm.Appearance.FontSizeDelta"), Integer)
        Me.Appearance.FontStyleDelta = CType(resources.GetObject("AddScaduleForm.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
        Me.Appearance.GradientMode = CType(resources.GetObject("AddScaduleForm.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.Appearance.Image = CType(resources.GetObject("AddScaduleForm.Appearance.Image"), System.Drawing.Image)
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.SabtBtn)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.UsersCmb)
        Me.Controls.Add(Me.TitleBox)
        Me.Controls.Add(Me.GoodCMB)
        Me.Controls.Add(Me.AccountsCmb)
        Me.Controls.Add(Me.DateBox)
        Me.Controls.Add(Me.DateNavigator1)
        Me.Controls.Add(Me.TimeEdit1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CommentBox)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddScaduleForm"
        Me.ShowIcon = False
        CType(Me.TimeEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateNavigator1.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AccountsCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLookUpEdit1View, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GoodCMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TitleBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UsersCmb.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label5 As Label
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents CommentBox As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TimeEdit1 As DevExpress.XtraEditors.TimeEdit
    Friend WithEvents Label2 As Label
    Friend WithEvents DateNavigator1 As DevExpress.XtraScheduler.DateNavigator
    Friend WithEvents DateBox As PelvaVel.DateBoxPro
    Friend WithEvents GoodCMB As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents AccountsCmb As DevExpress.XtraEditors.GridLookUpEdit
    Friend WithEvents GridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TitleBox As DevExpress.XtraEditors.TextEdit
    Friend WithEvents UsersCmb As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SabtBtn As DevExpress.XtraEditors.SimpleButton
End Class
