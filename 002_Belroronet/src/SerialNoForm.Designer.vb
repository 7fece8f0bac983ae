<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class SerialNoForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SerialNoForm))
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.OKBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Serials = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FormCustomiser1 = New PelvaVel.FormCustomiser(Me.components)
        Me.AutoNumberBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.GridRowsTxt = New DevExpress.XtraEditors.TextEdit()
        Me.PastBTN = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridRowsTxt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CancelBtn
        '
        resources.ApplyResources(Me.CancelBtn, "CancelBtn")
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = Global.Belroro.net.My.Resources.Resources._exit
        Me.CancelBtn.ImageOptions.ImageIndex = CType(resources.GetObject("CancelBtn.ImageOptions.ImageIndex"), Integer)
        Me.CancelBtn.ImageOptions.SvgImage = CType(resources.GetObject("CancelBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.CancelBtn.Name = "CancelBtn"
        '
        'OKBtn
        '
        resources.ApplyResources(Me.OKBtn, "OKBtn")
        Me.OKBtn.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.OKBtn.ImageOptions.Image = Global.Belroro.net.My.Resources.Resources.save_share
        Me.OKBtn.ImageOptions.ImageIndex = CType(resources.GetObject("OKBtn.ImageOptions.ImageIndex"), Integer)
        Me.OKBtn.ImageOptions.SvgImage = CType(resources.GetObject("OKBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.OKBtn.Name = "OKBtn"
        '
        'GridControl1
        '
        resources.ApplyResources(Me.GridControl1, "GridControl1")
        Me.GridControl1.EmbeddedNavigator.AccessibleDescription = resources.GetString("GridControl1.EmbeddedNavigator.AccessibleDescription")
        Me.GridControl1.EmbeddedNavigator.AccessibleName = resources.GetString("GridControl1.EmbeddedNavigator.AccessibleName")
        Me.GridControl1.EmbeddedNavigator.AllowHtmlTextInToolTip = CType(resources.GetObject("GridControl1.EmbeddedNavigator.AllowHtmlTextInToolTip"), DevExpress.Utils.DefaultBoolean)
        Me.GridControl1.EmbeddedNavigator.Anchor = CType(resources.GetObject("GridControl1.EmbeddedNavigator.Anchor"), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.EmbeddedNavigator.BackgroundImage = CType(resources.GetObject("GridControl1.EmbeddedNavigator.BackgroundImage"), System.Drawing.Image)
        Me.GridControl1.EmbeddedNavigator.BackgroundImageLayout = CType(resources.GetObject("GridControl1.EmbeddedNavigator.BackgroundImageLayout"), System.Windows.Forms.ImageLayout)
        Me.GridControl1.EmbeddedNavigator.ImeMode = CType(resources.GetObject("GridControl1.EmbeddedNavigator.ImeMode"), System.Windows.Forms.ImeMode)
        Me.GridControl1.EmbeddedNavigator.MaximumSize = CType(resources.GetObject("GridControl1.EmbeddedNavigator.MaximumSize"), System.Drawing.Size)
        Me.GridControl1.EmbeddedNavigator.TextLocation = CType(resources.GetObject("GridControl1.EmbeddedNavigator.TextLocation"), DevExpress.XtraEditors.NavigatorButtonsTextLocation)
        Me.GridControl1.EmbeddedNavigator.ToolTip = resources.GetString("GridControl1.EmbeddedNavigator.ToolTip")
        Me.GridControl1.EmbeddedNavigator.ToolTipIconType = CType(resources.GetObject("GridControl1.EmbeddedNavigator.ToolTipIconType"), DevExpress.Utils.ToolTipIconType)
        Me.GridControl1.EmbeddedNavigator.ToolTipTitle = resources.GetString("GridControl1.EmbeddedNavigator.ToolTipTitle")
        Me.GridControl1.LookAndFeel.SkinName = "Liquid Sky"
        Me.GridControl1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Office2003
        Me.GridControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        resources.ApplyResources(Me.GridView1, "GridView1")
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.Serials})
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsCustomization.AllowFilter = False
        Me.GridView1.OptionsCustomization.AllowSort = False
        Me.GridView1.OptionsMenu.EnableColumnMenu = False
        Me.GridView1.OptionsMenu.EnableFooterMenu = False
        Me.GridView1.OptionsMenu.EnableGroupPanelMenu = False
        Me.GridView1.OptionsNavigation.EnterMoveNextColumn = True
        Me.GridView1.OptionsNavigation.UseTabKey = False
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.PaintStyleName = "Skin"
        '
        'Serials
        '
        Me.Serials.AppearanceCell.FontSizeDelta = CType(resources.GetObject("Serials.AppearanceCell.FontSizeDelta"), Integer)
        Me.Serials.AppearanceCell.FontStyleDelta = CType(resources.GetObject("Serials.AppearanceCell.FontStyleDelta"), System.Drawing.FontStyle)
        Me.Serials.AppearanceCell.GradientMode = CType(resources.GetObject("Serials.AppearanceCell.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.Serials.AppearanceCell.Image = CType(resources.GetObject("Serials.AppearanceCell.Image"), System.Drawing.Image)
        Me.Serials.AppearanceCell.Options.UseTextOptions = True
        Me.Serials.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.Serials.AppearanceHeader.FontSizeDelta = CType(resources.GetObject("Serials.AppearanceHeader.FontSizeDelta"), Integer)
        Me.Serials.AppearanceHeader.FontStyleDelta = CType(resources.GetObject("Serials.AppearanceHeader.FontStyleDelta"), System.Drawing.FontStyle)
        Me.Serials.AppearanceHeader.GradientMode = CType(resources.GetObject("Serials.AppearanceHeader.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
        Me.Serials.AppearanceHeader.Image = CType(resources.GetObject("Serials.AppearanceHeader.Image"), System.Drawing.Image)
        Me.Serials.AppearanceHeader.Options.UseTextOptions = True
        Me.Serials.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        resources.ApplyResources(Me.Serials, "Serials")
        Me.Serials.FieldName = "PARAMETER_VALUE"
        Me.Serials.ImageOptions.ImageIndex = CType(resources.GetObject("Serials.ImageOptions.ImageIndex"), Integer)
        Me.Serials.ImageOptions.SvgImage = CType(resources.GetObject("Serials.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.Serials.Name = "Serials"
        Me.Serials.OptionsColumn.AllowSort = DevExpress.Utils.DefaultBoolean.[False]
        Me.Serials.OptionsFilter.AllowAutoFilter = False
        Me.Serials.OptionsFilter.AllowFilter = False
        '
        'FormCustomiser1
        '
        Me.FormCustomiser1.MainForm = Me
        '
        'AutoNumberBtn
        '
        resources.ApplyResources(Me.AutoNumberBtn, "AutoNumberBtn")
        Me.AutoNumberBtn.ImageOptions.ImageIndex = CType(resources.GetObject("AutoNumberBtn.ImageOptions.ImageIndex"), Integer)
        Me.AutoNumberBtn.ImageOptions.SvgImage = CType(resources.GetObject("AutoNumberBtn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.AutoNumberBtn.Name = "AutoNumberBtn"
        '
        'GridRowsTxt
        '
        resources.ApplyResources(Me.GridRowsTxt, "GridRowsTxt")
        Me.GridRowsTxt.Name = "GridRowsTxt"
        Me.GridRowsTxt.Properties.AccessibleDescription = resources.GetString("GridRowsTxt.Properties.AccessibleDescription")
        Me.GridRowsTxt.Properties.AccessibleName = resources.GetString("GridRowsTxt.Properties.AccessibleName")
        Me.GridRowsTxt.Properties.AutoHeight = CType(resources.GetObject("GridRowsTxt.Properties.AutoHeight"), Boolean)
        Me.GridRowsTxt.Properties.Mask.AutoComplete = CType(resources.GetObject("GridRowsTxt.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
        Me.GridRowsTxt.Properties.Mask.BeepOnError = CType(resources.GetObject("GridRowsTxt.Properties.Mask.BeepOnError"), Boolean)
        Me.GridRowsTxt.Properties.Mask.EditMask = resources.GetString("GridRowsTxt.Properties.Mask.EditMask")
        Me.GridRowsTxt.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("GridRowsTxt.Properties.Mask.IgnoreMaskBlank"), Boolean)
        Me.GridRowsTxt.Properties.Mask.MaskType = CType(resources.GetObject("GridRowsTxt.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
        Me.GridRowsTxt.Properties.Mask.PlaceHolder = CType(resources.GetObject("GridRowsTxt.Properties.Mask.PlaceHolder"), Char)
        Me.GridRowsTxt.Properties.Mask.SaveLiteral = CType(resources.GetObject("GridRowsTxt.Properties.Mask.SaveLiteral"), Boolean)
        Me.GridRowsTxt.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("GridRowsTxt.Properties.Mask.ShowPlaceHolders"), Boolean)
        Me.GridRowsTxt.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("GridRowsTxt.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
        Me.GridRowsTxt.Properties.NullValuePrompt = resources.GetString("GridRowsTxt.Properties.NullValuePrompt")
        Me.GridRowsTxt.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("GridRowsTxt.Properties.NullValuePromptShowForEmptyValue"), Boolean)
        '
        'PastBTN
        '
        resources.ApplyResources(Me.PastBTN, "PastBTN")
        Me.PastBTN.ImageOptions.Image = Global.Belroro.net.My.Resources.Resources.PasteHS
        Me.PastBTN.ImageOptions.ImageIndex = CType(resources.GetObject("PastBTN.ImageOptions.ImageIndex"), Integer)
        Me.PastBTN.ImageOptions.SvgImage = CType(resources.GetObject("PastBTN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.PastBTN.Name = "PastBTN"
        '
        'SerialNoForm
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.CancelBtn
        Me.ControlBox = False
        Me.Controls.Add(Me.PastBTN)
        Me.Controls.Add(Me.GridRowsTxt)
        Me.Controls.Add(Me.CancelBtn)
        Me.Controls.Add(Me.AutoNumberBtn)
        Me.Controls.Add(Me.OKBtn)
        Me.Controls.Add(Me.GridControl1)
        Me.KeyPreview = True
        Me.Name = "SerialNoForm"
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridRowsTxt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OKBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Serials As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents FormCustomiser1 As PelvaVel.FormCustomiser
    Friend WithEvents AutoNumberBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GridRowsTxt As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PastBTN As DevExpress.XtraEditors.SimpleButton
End Class
