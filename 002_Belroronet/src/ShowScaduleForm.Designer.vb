<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ShowScaduleForm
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ShowScaduleForm))
		Me.Label5 = New Global.System.Windows.Forms.Label()
		Me.Label1 = New Global.System.Windows.Forms.Label()
		Me.FormCustomiser1 = New Global.PelvaVel.FormCustomiser(Me.components)
		Me.Label2 = New Global.System.Windows.Forms.Label()
		Me.DateBox = New DevExpress.XtraEditors.TextEdit()
		Me.TimeEdit1 = New DevExpress.XtraEditors.TextEdit()
		Me.Label3 = New Global.System.Windows.Forms.Label()
		Me.Label4 = New Global.System.Windows.Forms.Label()
		Me.Label6 = New Global.System.Windows.Forms.Label()
		Me.Label7 = New Global.System.Windows.Forms.Label()
		Me.Label8 = New Global.System.Windows.Forms.Label()
		Me.SendBox = New DevExpress.XtraEditors.TextEdit()
		Me.ReceiveBox = New DevExpress.XtraEditors.TextEdit()
		Me.TitleBox = New DevExpress.XtraEditors.TextEdit()
		Me.PersonBox = New DevExpress.XtraEditors.TextEdit()
		Me.GoodBox = New DevExpress.XtraEditors.TextEdit()
		Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
		Me.ForwardBTN = New DevExpress.XtraEditors.SimpleButton()
		Me.Label9 = New Global.System.Windows.Forms.Label()
		Me.Label10 = New Global.System.Windows.Forms.Label()
		Me.CreateDateBox = New DevExpress.XtraEditors.TextEdit()
		Me.CommentBox = New DevExpress.XtraEditors.MemoEdit()
		Me.FinishBTN = New DevExpress.XtraEditors.SimpleButton()
		Me.CreateTimeCox = New DevExpress.XtraEditors.TextEdit()
		CType(Me.DateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TimeEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.SendBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ReceiveBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TitleBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.PersonBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.GoodBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CreateDateBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.CreateTimeCox.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Label5
		'
		resources.ApplyResources(Me.Label5, "Label5")
		Me.Label5.Name = "Label5"
		'
		'Label1
		'
		resources.ApplyResources(Me.Label1, "Label1")
		Me.Label1.Name = "Label1"
		'
		'FormCustomiser1
		'
		Me.FormCustomiser1.MainForm = Me
		'
		'Label2
		'
		resources.ApplyResources(Me.Label2, "Label2")
		Me.Label2.Name = "Label2"
		'
		'DateBox
		'
		resources.ApplyResources(Me.DateBox, "DateBox")
		Me.DateBox.EnterMoveNextControl = True
		Me.DateBox.Name = "DateBox"
		Me.DateBox.Properties.AccessibleDescription = resources.GetString("DateBox.Properties.AccessibleDescription")
		Me.DateBox.Properties.AccessibleName = resources.GetString("DateBox.Properties.AccessibleName")
		Me.DateBox.Properties.AutoHeight = CType(resources.GetObject("DateBox.Properties.AutoHeight"), Boolean)
		Me.DateBox.Properties.Mask.AutoComplete = CType(resources.GetObject("DateBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
		Me.DateBox.Properties.Mask.BeepOnError = CType(resources.GetObject("DateBox.Properties.Mask.BeepOnError"), Boolean)
		Me.DateBox.Properties.Mask.EditMask = resources.GetString("DateBox.Properties.Mask.EditMask")
		Me.DateBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("DateBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
		Me.DateBox.Properties.Mask.MaskType = CType(resources.GetObject("DateBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
		Me.DateBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("DateBox.Properties.Mask.PlaceHolder"), Char)
		Me.DateBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("DateBox.Properties.Mask.SaveLiteral"), Boolean)
		Me.DateBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("DateBox.Properties.Mask.ShowPlaceHolders"), Boolean)
		Me.DateBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("DateBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
		Me.DateBox.Properties.NullValuePrompt = resources.GetString("DateBox.Properties.NullValuePrompt")
		Me.DateBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("DateBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
		Me.DateBox.Properties.ReadOnly = True
		'
		'TimeEdit1
		'
		resources.ApplyResources(Me.TimeEdit1, "TimeEdit1")
		Me.TimeEdit1.EnterMoveNextControl = True
		Me.TimeEdit1.Name = "TimeEdit1"
		Me.TimeEdit1.Properties.AccessibleDescription = resources.GetString("TimeEdit1.Properties.AccessibleDescription")
		Me.TimeEdit1.Properties.AccessibleName = resources.GetString("TimeEdit1.Properties.AccessibleName")
		Me.TimeEdit1.Properties.AutoHeight = CType(resources.GetObject("TimeEdit1.Properties.AutoHeight"), Boolean)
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
		Me.TimeEdit1.Properties.ReadOnly = True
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
		'Label8
		'
		resources.ApplyResources(Me.Label8, "Label8")
		Me.Label8.Name = "Label8"
		'
		'SendBox
		'
		resources.ApplyResources(Me.SendBox, "SendBox")
		Me.SendBox.EnterMoveNextControl = True
		Me.SendBox.Name = "SendBox"
		Me.SendBox.Properties.AccessibleDescription = resources.GetString("SendBox.Properties.AccessibleDescription")
		Me.SendBox.Properties.AccessibleName = resources.GetString("SendBox.Properties.AccessibleName")
		Me.SendBox.Properties.AutoHeight = CType(resources.GetObject("SendBox.Properties.AutoHeight"), Boolean)
		Me.SendBox.Properties.Mask.AutoComplete = CType(resources.GetObject("SendBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
		Me.SendBox.Properties.Mask.BeepOnError = CType(resources.GetObject("SendBox.Properties.Mask.BeepOnError"), Boolean)
		Me.SendBox.Properties.Mask.EditMask = resources.GetString("SendBox.Properties.Mask.EditMask")
		Me.SendBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("SendBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
		Me.SendBox.Properties.Mask.MaskType = CType(resources.GetObject("SendBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
		Me.SendBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("SendBox.Properties.Mask.PlaceHolder"), Char)
		Me.SendBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("SendBox.Properties.Mask.SaveLiteral"), Boolean)
		Me.SendBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("SendBox.Properties.Mask.ShowPlaceHolders"), Boolean)
		Me.SendBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("SendBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
		Me.SendBox.Properties.NullValuePrompt = resources.GetString("SendBox.Properties.NullValuePrompt")
		Me.SendBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("SendBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
		Me.SendBox.Properties.ReadOnly = True
		'
		'ReceiveBox
		'
		resources.ApplyResources(Me.ReceiveBox, "ReceiveBox")
		Me.ReceiveBox.EnterMoveNextControl = True
		Me.ReceiveBox.Name = "ReceiveBox"
		Me.ReceiveBox.Properties.AccessibleDescription = resources.GetString("ReceiveBox.Properties.AccessibleDescription")
		Me.ReceiveBox.Properties.AccessibleName = resources.GetString("ReceiveBox.Properties.AccessibleName")
		Me.ReceiveBox.Properties.AutoHeight = CType(resources.GetObject("ReceiveBox.Properties.AutoHeight"), Boolean)
		Me.ReceiveBox.Properties.Mask.AutoComplete = CType(resources.GetObject("ReceiveBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
		Me.ReceiveBox.Properties.Mask.BeepOnError = CType(resources.GetObject("ReceiveBox.Properties.Mask.BeepOnError"), Boolean)
		Me.ReceiveBox.Properties.Mask.EditMask = resources.GetString("ReceiveBox.Properties.Mask.EditMask")
		Me.ReceiveBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("ReceiveBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
		Me.ReceiveBox.Properties.Mask.MaskType = CType(resources.GetObject("ReceiveBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
		Me.ReceiveBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("ReceiveBox.Properties.Mask.PlaceHolder"), Char)
		Me.ReceiveBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("ReceiveBox.Properties.Mask.SaveLiteral"), Boolean)
		Me.ReceiveBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("ReceiveBox.Properties.Mask.ShowPlaceHolders"), Boolean)
		Me.ReceiveBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("ReceiveBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
		Me.ReceiveBox.Properties.NullValuePrompt = resources.GetString("ReceiveBox.Properties.NullValuePrompt")
		Me.ReceiveBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("ReceiveBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
		Me.ReceiveBox.Properties.ReadOnly = True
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
		Me.TitleBox.Properties.ReadOnly = True
		'
		'PersonBox
		'
		resources.ApplyResources(Me.PersonBox, "PersonBox")
		Me.PersonBox.EnterMoveNextControl = True
		Me.PersonBox.Name = "PersonBox"
		Me.PersonBox.Properties.AccessibleDescription = resources.GetString("PersonBox.Properties.AccessibleDescription")
		Me.PersonBox.Properties.AccessibleName = resources.GetString("PersonBox.Properties.AccessibleName")
		Me.PersonBox.Properties.AutoHeight = CType(resources.GetObject("PersonBox.Properties.AutoHeight"), Boolean)
		Me.PersonBox.Properties.Mask.AutoComplete = CType(resources.GetObject("PersonBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
		Me.PersonBox.Properties.Mask.BeepOnError = CType(resources.GetObject("PersonBox.Properties.Mask.BeepOnError"), Boolean)
		Me.PersonBox.Properties.Mask.EditMask = resources.GetString("PersonBox.Properties.Mask.EditMask")
		Me.PersonBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("PersonBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
		Me.PersonBox.Properties.Mask.MaskType = CType(resources.GetObject("PersonBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
		Me.PersonBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("PersonBox.Properties.Mask.PlaceHolder"), Char)
		Me.PersonBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("PersonBox.Properties.Mask.SaveLiteral"), Boolean)
		Me.PersonBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("PersonBox.Properties.Mask.ShowPlaceHolders"), Boolean)
		Me.PersonBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("PersonBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
		Me.PersonBox.Properties.NullValuePrompt = resources.GetString("PersonBox.Properties.NullValuePrompt")
		Me.PersonBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("PersonBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
		Me.PersonBox.Properties.ReadOnly = True
		'
		'GoodBox
		'
		resources.ApplyResources(Me.GoodBox, "GoodBox")
		Me.GoodBox.EnterMoveNextControl = True
		Me.GoodBox.Name = "GoodBox"
		Me.GoodBox.Properties.AccessibleDescription = resources.GetString("GoodBox.Properties.AccessibleDescription")
		Me.GoodBox.Properties.AccessibleName = resources.GetString("GoodBox.Properties.AccessibleName")
		Me.GoodBox.Properties.AutoHeight = CType(resources.GetObject("GoodBox.Properties.AutoHeight"), Boolean)
		Me.GoodBox.Properties.Mask.AutoComplete = CType(resources.GetObject("GoodBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
		Me.GoodBox.Properties.Mask.BeepOnError = CType(resources.GetObject("GoodBox.Properties.Mask.BeepOnError"), Boolean)
		Me.GoodBox.Properties.Mask.EditMask = resources.GetString("GoodBox.Properties.Mask.EditMask")
		Me.GoodBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("GoodBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
		Me.GoodBox.Properties.Mask.MaskType = CType(resources.GetObject("GoodBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
		Me.GoodBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("GoodBox.Properties.Mask.PlaceHolder"), Char)
		Me.GoodBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("GoodBox.Properties.Mask.SaveLiteral"), Boolean)
		Me.GoodBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("GoodBox.Properties.Mask.ShowPlaceHolders"), Boolean)
		Me.GoodBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("GoodBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
		Me.GoodBox.Properties.NullValuePrompt = resources.GetString("GoodBox.Properties.NullValuePrompt")
		Me.GoodBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("GoodBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
		Me.GoodBox.Properties.ReadOnly = True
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
		'ForwardBTN
		'
		resources.ApplyResources(Me.ForwardBTN, "ForwardBTN")
		Me.ForwardBTN.ImageOptions.Image = CType(resources.GetObject("ForwardBTN.ImageOptions.Image"), System.Drawing.Image)
		Me.ForwardBTN.ImageOptions.ImageIndex = CType(resources.GetObject("ForwardBTN.ImageOptions.ImageIndex"), Integer)
		Me.ForwardBTN.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
		Me.ForwardBTN.ImageOptions.SvgImage = CType(resources.GetObject("ForwardBTN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
		Me.ForwardBTN.Name = "ForwardBTN"
		'
		'Label9
		'
		resources.ApplyResources(Me.Label9, "Label9")
		Me.Label9.Name = "Label9"
		'
		'Label10
		'
		resources.ApplyResources(Me.Label10, "Label10")
		Me.Label10.Name = "Label10"
		'
		'CreateDateBox
		'
		resources.ApplyResources(Me.CreateDateBox, "CreateDateBox")
		Me.CreateDateBox.EnterMoveNextControl = True
		Me.CreateDateBox.Name = "CreateDateBox"
		Me.CreateDateBox.Properties.AccessibleDescription = resources.GetString("CreateDateBox.Properties.AccessibleDescription")
		Me.CreateDateBox.Properties.AccessibleName = resources.GetString("CreateDateBox.Properties.AccessibleName")
		Me.CreateDateBox.Properties.AutoHeight = CType(resources.GetObject("CreateDateBox.Properties.AutoHeight"), Boolean)
		Me.CreateDateBox.Properties.Mask.AutoComplete = CType(resources.GetObject("CreateDateBox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
		Me.CreateDateBox.Properties.Mask.BeepOnError = CType(resources.GetObject("CreateDateBox.Properties.Mask.BeepOnError"), Boolean)
		Me.CreateDateBox.Properties.Mask.EditMask = resources.GetString("CreateDateBox.Properties.Mask.EditMask")
		Me.CreateDateBox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("CreateDateBox.Properties.Mask.IgnoreMaskBlank"), Boolean)
		Me.CreateDateBox.Properties.Mask.MaskType = CType(resources.GetObject("CreateDateBox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
		Me.CreateDateBox.Properties.Mask.PlaceHolder = CType(resources.GetObject("CreateDateBox.Properties.Mask.PlaceHolder"), Char)
		Me.CreateDateBox.Properties.Mask.SaveLiteral = CType(resources.GetObject("CreateDateBox.Properties.Mask.SaveLiteral"), Boolean)
		Me.CreateDateBox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("CreateDateBox.Properties.Mask.ShowPlaceHolders"), Boolean)
		Me.CreateDateBox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("CreateDateBox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
		Me.CreateDateBox.Properties.NullValuePrompt = resources.GetString("CreateDateBox.Properties.NullValuePrompt")
		Me.CreateDateBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("CreateDateBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
		Me.CreateDateBox.Properties.ReadOnly = True
		'
		'CommentBox
		'
		resources.ApplyResources(Me.CommentBox, "CommentBox")
		Me.CommentBox.Name = "CommentBox"
		Me.CommentBox.Properties.AccessibleDescription = resources.GetString("CommentBox.Properties.AccessibleDescription")
		Me.CommentBox.Properties.AccessibleName = resources.GetString("CommentBox.Properties.AccessibleName")
		Me.CommentBox.Properties.NullValuePrompt = resources.GetString("CommentBox.Properties.NullValuePrompt")
		Me.CommentBox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("CommentBox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
		'
		'FinishBTN
		'
		resources.ApplyResources(Me.FinishBTN, "FinishBTN")
		Me.FinishBTN.ImageOptions.Image = CType(resources.GetObject("FinishBTN.ImageOptions.Image"), System.Drawing.Image)
		Me.FinishBTN.ImageOptions.ImageIndex = CType(resources.GetObject("FinishBTN.ImageOptions.ImageIndex"), Integer)
		Me.FinishBTN.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.TopCenter
		Me.FinishBTN.ImageOptions.SvgImage = CType(resources.GetObject("FinishBTN.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
		Me.FinishBTN.Name = "FinishBTN"
		'
		'CreateTimeCox
		'
		resources.ApplyResources(Me.CreateTimeCox, "CreateTimeCox")
		Me.CreateTimeCox.EnterMoveNextControl = True
		Me.CreateTimeCox.Name = "CreateTimeCox"
		Me.CreateTimeCox.Properties.AccessibleDescription = resources.GetString("CreateTimeCox.Properties.AccessibleDescription")
		Me.CreateTimeCox.Properties.AccessibleName = resources.GetString("CreateTimeCox.Properties.AccessibleName")
		Me.CreateTimeCox.Properties.AutoHeight = CType(resources.GetObject("CreateTimeCox.Properties.AutoHeight"), Boolean)
		Me.CreateTimeCox.Properties.Mask.AutoComplete = CType(resources.GetObject("CreateTimeCox.Properties.Mask.AutoComplete"), DevExpress.XtraEditors.Mask.AutoCompleteType)
		Me.CreateTimeCox.Properties.Mask.BeepOnError = CType(resources.GetObject("CreateTimeCox.Properties.Mask.BeepOnError"), Boolean)
		Me.CreateTimeCox.Properties.Mask.EditMask = resources.GetString("CreateTimeCox.Properties.Mask.EditMask")
		Me.CreateTimeCox.Properties.Mask.IgnoreMaskBlank = CType(resources.GetObject("CreateTimeCox.Properties.Mask.IgnoreMaskBlank"), Boolean)
		Me.CreateTimeCox.Properties.Mask.MaskType = CType(resources.GetObject("CreateTimeCox.Properties.Mask.MaskType"), DevExpress.XtraEditors.Mask.MaskType)
		Me.CreateTimeCox.Properties.Mask.PlaceHolder = CType(resources.GetObject("CreateTimeCox.Properties.Mask.PlaceHolder"), Char)
		Me.CreateTimeCox.Properties.Mask.SaveLiteral = CType(resources.GetObject("CreateTimeCox.Properties.Mask.SaveLiteral"), Boolean)
		Me.CreateTimeCox.Properties.Mask.ShowPlaceHolders = CType(resources.GetObject("CreateTimeCox.Properties.Mask.ShowPlaceHolders"), Boolean)
		Me.CreateTimeCox.Properties.Mask.UseMaskAsDisplayFormat = CType(resources.GetObject("CreateTimeCox.Properties.Mask.UseMaskAsDisplayFormat"), Boolean)
		Me.CreateTimeCox.Properties.NullValuePrompt = resources.GetString("CreateTimeCox.Properties.NullValuePrompt")
		Me.CreateTimeCox.Properties.NullValuePromptShowForEmptyValue = CType(resources.GetObject("CreateTimeCox.Properties.NullValuePromptShowForEmptyValue"), Boolean)
		Me.CreateTimeCox.Properties.ReadOnly = True
		'
		'ShowScaduleForm
		'
		resources.ApplyResources(Me, "$this")
		Me.Appearance.FontSizeDelta = CType(resources.GetObject("ShowScaduleForm.Appearance.FontSizeDelta"), Integer)
		Me.Appearance.FontStyleDelta = CType(resources.GetObject("ShowScaduleForm.Appearance.FontStyleDelta"), System.Drawing.FontStyle)
		Me.Appearance.GradientMode = CType(resources.GetObject("ShowScaduleForm.Appearance.GradientMode"), System.Drawing.Drawing2D.LinearGradientMode)
		Me.Appearance.Image = CType(resources.GetObject("ShowScaduleForm.Appearance.Image"), System.Drawing.Image)
		Me.Appearance.Options.UseFont = True
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.CreateTimeCox)
		Me.Controls.Add(Me.FinishBTN)
		Me.Controls.Add(Me.CommentBox)
		Me.Controls.Add(Me.CreateDateBox)
		Me.Controls.Add(Me.Label10)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.CancelBtn)
		Me.Controls.Add(Me.ForwardBTN)
		Me.Controls.Add(Me.GoodBox)
		Me.Controls.Add(Me.PersonBox)
		Me.Controls.Add(Me.TitleBox)
		Me.Controls.Add(Me.ReceiveBox)
		Me.Controls.Add(Me.SendBox)
		Me.Controls.Add(Me.Label8)
		Me.Controls.Add(Me.Label7)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label4)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.TimeEdit1)
		Me.Controls.Add(Me.DateBox)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label5)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "ShowScaduleForm"
		Me.ShowIcon = False
		CType(Me.DateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TimeEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.SendBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ReceiveBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TitleBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.PersonBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.GoodBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CreateDateBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CommentBox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.CreateTimeCox.Properties, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents Label5 As Label
	Friend WithEvents FormCustomiser1 As Global.PelvaVel.FormCustomiser
	Friend WithEvents Label1 As Label
	Friend WithEvents Label2 As Label
	Friend WithEvents DateBox As DevExpress.XtraEditors.TextEdit
	Friend WithEvents TimeEdit1 As DevExpress.XtraEditors.TextEdit
	Friend WithEvents GoodBox As DevExpress.XtraEditors.TextEdit
	Friend WithEvents PersonBox As DevExpress.XtraEditors.TextEdit
	Friend WithEvents TitleBox As DevExpress.XtraEditors.TextEdit
	Friend WithEvents ReceiveBox As DevExpress.XtraEditors.TextEdit
	Friend WithEvents SendBox As DevExpress.XtraEditors.TextEdit
	Friend WithEvents Label8 As Label
	Friend WithEvents Label7 As Label
	Friend WithEvents Label6 As Label
	Friend WithEvents Label4 As Label
	Friend WithEvents Label3 As Label
	Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents ForwardBTN As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents CreateDateBox As DevExpress.XtraEditors.TextEdit
	Friend WithEvents Label10 As Label
	Friend WithEvents Label9 As Label
	Friend WithEvents CommentBox As DevExpress.XtraEditors.MemoEdit
	Friend WithEvents FinishBTN As DevExpress.XtraEditors.SimpleButton
	Friend WithEvents CreateTimeCox As DevExpress.XtraEditors.TextEdit
End Class
