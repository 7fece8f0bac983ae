<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class InvoiceStatus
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
        Dim SuperToolTip7 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem13 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim ToolTipItem13 As DevExpress.Utils.ToolTipItem = New DevExpress.Utils.ToolTipItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InvoiceStatus))
        Me.MainLayout = New DevExpress.XtraLayout.LayoutControl()
        Me.txtFormatString = New DevExpress.XtraEditors.MemoEdit()
        Me.btnSaveSetting = New DevExpress.XtraEditors.SimpleButton()
        Me.lueReturnReson = New DevExpress.XtraEditors.LookUpEdit()
        Me.txtPostCode = New DevExpress.XtraEditors.TextEdit()
        Me.txtRecievedDate = New PelvaVel.DateBoxPro()
        Me.txtSendDate = New PelvaVel.DateBoxPro()
        Me.chkSendSMS = New DevExpress.XtraEditors.CheckEdit()
        Me.chkSendNotification = New DevExpress.XtraEditors.CheckEdit()
        Me.CancelBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.SabtBtn = New DevExpress.XtraEditors.SimpleButton()
        Me.lueStatus = New DevExpress.XtraEditors.LookUpEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.layStatus = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layRecievedDate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layPostCode = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.laySendDate = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layReturnReson1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layReturnReson = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.AddResonBTN = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainLayout.SuspendLayout()
        CType(Me.txtFormatString.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueReturnReson.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPostCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSendSMS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSendNotification.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lueStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layRecievedDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layPostCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.laySendDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layReturnReson1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layReturnReson, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainLayout
        '
        Me.MainLayout.Controls.Add(Me.AddResonBTN)
        Me.MainLayout.Controls.Add(Me.txtFormatString)
        Me.MainLayout.Controls.Add(Me.btnSaveSetting)
        Me.MainLayout.Controls.Add(Me.lueReturnReson)
        Me.MainLayout.Controls.Add(Me.txtPostCode)
        Me.MainLayout.Controls.Add(Me.txtRecievedDate)
        Me.MainLayout.Controls.Add(Me.txtSendDate)
        Me.MainLayout.Controls.Add(Me.chkSendSMS)
        Me.MainLayout.Controls.Add(Me.chkSendNotification)
        Me.MainLayout.Controls.Add(Me.CancelBtn)
        Me.MainLayout.Controls.Add(Me.SabtBtn)
        Me.MainLayout.Controls.Add(Me.lueStatus)
        Me.MainLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainLayout.Location = New System.Drawing.Point(0, 0)
        Me.MainLayout.Name = "MainLayout"
        Me.MainLayout.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Nullable(Of System.Drawing.Rectangle)(New System.Drawing.Rectangle(849, 135, 812, 500))
        Me.MainLayout.OptionsCustomizationForm.ShowPropertyGrid = True
        Me.MainLayout.OptionsView.RightToLeftMirroringApplied = True
        Me.MainLayout.Root = Me.LayoutControlGroup1
        Me.MainLayout.Size = New System.Drawing.Size(553, 465)
        Me.MainLayout.TabIndex = 0
        Me.MainLayout.Text = "LayoutControl1"
        '
        'txtFormatString
        '
        Me.txtFormatString.Location = New System.Drawing.Point(12, 351)
        Me.txtFormatString.Name = "txtFormatString"
        Me.txtFormatString.Size = New System.Drawing.Size(529, 31)
        Me.txtFormatString.StyleController = Me.MainLayout
        ToolTipTitleItem13.Text = "فرمت متن"
        ToolTipItem13.LeftIndent = 6
        ToolTipItem13.Text = "سریال فاکتور {0} . تاریخ فاکتور {1} . کد سفارش {2} . مبلغ فاکتور {3} . کد رهیگیر" &
    "ی پستی {4} . تاریخ ارسال {5} . تاریخ تحویل {6} "
        SuperToolTip7.Items.Add(ToolTipTitleItem13)
        SuperToolTip7.Items.Add(ToolTipItem13)
        Me.txtFormatString.SuperTip = SuperToolTip7
        Me.txtFormatString.TabIndex = 26
        '
        'btnSaveSetting
        '
        Me.btnSaveSetting.Location = New System.Drawing.Point(12, 386)
        Me.btnSaveSetting.Name = "btnSaveSetting"
        Me.btnSaveSetting.Size = New System.Drawing.Size(529, 27)
        Me.btnSaveSetting.StyleController = Me.MainLayout
        Me.btnSaveSetting.TabIndex = 25
        Me.btnSaveSetting.Text = "ذخیره تنظیمات متن پیام و ارسال پیام"
        '
        'lueReturnReson
        '
        Me.lueReturnReson.Location = New System.Drawing.Point(70, 183)
        Me.lueReturnReson.MaximumSize = New System.Drawing.Size(0, 50)
        Me.lueReturnReson.MinimumSize = New System.Drawing.Size(0, 36)
        Me.lueReturnReson.Name = "lueReturnReson"
        Me.lueReturnReson.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueReturnReson.Properties.DisplayMember = "Title"
        Me.lueReturnReson.Properties.KeyMember = "Title"
        Me.lueReturnReson.Properties.ShowFooter = False
        Me.lueReturnReson.Properties.ShowHeader = False
        Me.lueReturnReson.Properties.ValueMember = "ID"
        Me.lueReturnReson.Size = New System.Drawing.Size(459, 36)
        Me.lueReturnReson.StyleController = Me.MainLayout
        Me.lueReturnReson.TabIndex = 24
        '
        'txtPostCode
        '
        Me.txtPostCode.Location = New System.Drawing.Point(12, 255)
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.Size = New System.Drawing.Size(529, 22)
        Me.txtPostCode.StyleController = Me.MainLayout
        Me.txtPostCode.TabIndex = 23
        '
        'txtRecievedDate
        '
        Me.txtRecievedDate.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.txtRecievedDate.Editable = True
        Me.txtRecievedDate.EditValue = "1393/05/06"
        Me.txtRecievedDate.Location = New System.Drawing.Point(12, 78)
        Me.txtRecievedDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRecievedDate.MaximumSize = New System.Drawing.Size(0, 50)
        Me.txtRecievedDate.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.txtRecievedDate.MinimumSize = New System.Drawing.Size(0, 20)
        Me.txtRecievedDate.Name = "txtRecievedDate"
        Me.txtRecievedDate.ShamsiDate = "1393/05/06"
        Me.txtRecievedDate.Size = New System.Drawing.Size(529, 21)
        Me.txtRecievedDate.TabIndex = 22
        '
        'txtSendDate
        '
        Me.txtSendDate.DateBoxType = PelvaVel.DateBoxPro.DateType.Shamsi
        Me.txtSendDate.Editable = True
        Me.txtSendDate.EditValue = "1393/05/06"
        Me.txtSendDate.Location = New System.Drawing.Point(12, 123)
        Me.txtSendDate.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSendDate.MaximumSize = New System.Drawing.Size(0, 50)
        Me.txtSendDate.MiladiDate = New Date(2014, 7, 28, 0, 0, 0, 0)
        Me.txtSendDate.MinimumSize = New System.Drawing.Size(0, 20)
        Me.txtSendDate.Name = "txtSendDate"
        Me.txtSendDate.ShamsiDate = "1393/05/06"
        Me.txtSendDate.Size = New System.Drawing.Size(529, 20)
        Me.txtSendDate.TabIndex = 21
        '
        'chkSendSMS
        '
        Me.chkSendSMS.Location = New System.Drawing.Point(12, 281)
        Me.chkSendSMS.Name = "chkSendSMS"
        Me.chkSendSMS.Properties.Caption = "ارسال پیام کوتاه"
        Me.chkSendSMS.Size = New System.Drawing.Size(529, 21)
        Me.chkSendSMS.StyleController = Me.MainLayout
        Me.chkSendSMS.TabIndex = 20
        '
        'chkSendNotification
        '
        Me.chkSendNotification.Location = New System.Drawing.Point(12, 306)
        Me.chkSendNotification.Name = "chkSendNotification"
        Me.chkSendNotification.Properties.Caption = "ارسال اعلان به نرم افزار فروشگاه آنلاین"
        Me.chkSendNotification.Size = New System.Drawing.Size(529, 21)
        Me.chkSendNotification.StyleController = Me.MainLayout
        Me.chkSendNotification.TabIndex = 19
        '
        'CancelBtn
        '
        Me.CancelBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CancelBtn.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelBtn.ImageOptions.Image = CType(resources.GetObject("CancelBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.CancelBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.CancelBtn.Location = New System.Drawing.Point(12, 417)
        Me.CancelBtn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.CancelBtn.Name = "CancelBtn"
        Me.CancelBtn.Size = New System.Drawing.Size(252, 36)
        Me.CancelBtn.StyleController = Me.MainLayout
        Me.CancelBtn.TabIndex = 18
        Me.CancelBtn.Text = "انصراف"
        '
        'SabtBtn
        '
        Me.SabtBtn.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SabtBtn.ImageOptions.Image = CType(resources.GetObject("SabtBtn.ImageOptions.Image"), System.Drawing.Image)
        Me.SabtBtn.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.SabtBtn.Location = New System.Drawing.Point(268, 417)
        Me.SabtBtn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.SabtBtn.Name = "SabtBtn"
        Me.SabtBtn.Size = New System.Drawing.Size(273, 36)
        Me.SabtBtn.StyleController = Me.MainLayout
        Me.SabtBtn.TabIndex = 17
        Me.SabtBtn.Text = "ذخیره"
        '
        'lueStatus
        '
        Me.lueStatus.Location = New System.Drawing.Point(12, 32)
        Me.lueStatus.Name = "lueStatus"
        Me.lueStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.lueStatus.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("ID", "Name1"), New DevExpress.XtraEditors.Controls.LookUpColumnInfo("Title", "Name2")})
        Me.lueStatus.Properties.DisplayMember = "Title"
        Me.lueStatus.Properties.ShowFooter = False
        Me.lueStatus.Properties.ShowHeader = False
        Me.lueStatus.Properties.ValueMember = "ID"
        Me.lueStatus.Size = New System.Drawing.Size(529, 22)
        Me.lueStatus.StyleController = Me.MainLayout
        Me.lueStatus.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layStatus, Me.LayoutControlItem2, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.layRecievedDate, Me.layPostCode, Me.LayoutControlItem1, Me.laySendDate, Me.LayoutControlItem6, Me.layReturnReson})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(553, 465)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'layStatus
        '
        Me.layStatus.Control = Me.lueStatus
        Me.layStatus.Location = New System.Drawing.Point(0, 0)
        Me.layStatus.Name = "layStatus"
        Me.layStatus.Size = New System.Drawing.Size(533, 46)
        Me.layStatus.Text = "وضعیت"
        Me.layStatus.TextLocation = DevExpress.Utils.Locations.Right
        Me.layStatus.TextSize = New System.Drawing.Size(158, 17)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.SabtBtn
        Me.LayoutControlItem2.Location = New System.Drawing.Point(256, 405)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(277, 40)
        Me.LayoutControlItem2.Text = "ذخیره"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.CancelBtn
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 405)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(256, 40)
        Me.LayoutControlItem3.Text = "انصراف"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.chkSendNotification
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 294)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(533, 25)
        Me.LayoutControlItem4.Text = "ارسال اعلان"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.chkSendSMS
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 269)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(533, 25)
        Me.LayoutControlItem5.Text = "ارسال پیام کوتاه"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'layRecievedDate
        '
        Me.layRecievedDate.Control = Me.txtRecievedDate
        Me.layRecievedDate.Location = New System.Drawing.Point(0, 46)
        Me.layRecievedDate.Name = "layRecievedDate"
        Me.layRecievedDate.Size = New System.Drawing.Size(533, 45)
        Me.layRecievedDate.Text = "تاریخ تحویل (دریافت)"
        Me.layRecievedDate.TextLocation = DevExpress.Utils.Locations.Right
        Me.layRecievedDate.TextSize = New System.Drawing.Size(158, 17)
        '
        'layPostCode
        '
        Me.layPostCode.Control = Me.txtPostCode
        Me.layPostCode.Location = New System.Drawing.Point(0, 223)
        Me.layPostCode.Name = "layPostCode"
        Me.layPostCode.Size = New System.Drawing.Size(533, 46)
        Me.layPostCode.Text = "کد رهگیری مرسوله پستی "
        Me.layPostCode.TextLocation = DevExpress.Utils.Locations.Right
        Me.layPostCode.TextSize = New System.Drawing.Size(158, 17)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.btnSaveSetting
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 374)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(533, 31)
        Me.LayoutControlItem1.Text = "ثبت تغییرات"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'laySendDate
        '
        Me.laySendDate.Control = Me.txtSendDate
        Me.laySendDate.Location = New System.Drawing.Point(0, 91)
        Me.laySendDate.Name = "laySendDate"
        Me.laySendDate.Size = New System.Drawing.Size(533, 44)
        Me.laySendDate.Text = "تاریخ ارسال (بارگیری)"
        Me.laySendDate.TextLocation = DevExpress.Utils.Locations.Right
        Me.laySendDate.TextSize = New System.Drawing.Size(158, 17)
        '
        'layReturnReson1
        '
        Me.layReturnReson1.Control = Me.lueReturnReson
        Me.layReturnReson1.Location = New System.Drawing.Point(46, 0)
        Me.layReturnReson1.Name = "layReturnReson1"
        Me.layReturnReson1.Size = New System.Drawing.Size(463, 40)
        Me.layReturnReson1.Text = "علت مرجوعی"
        Me.layReturnReson1.TextLocation = DevExpress.Utils.Locations.Right
        Me.layReturnReson1.TextSize = New System.Drawing.Size(0, 0)
        Me.layReturnReson1.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtFormatString
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 319)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(533, 55)
        Me.LayoutControlItem6.Text = "متن پیام ارسالی"
        Me.LayoutControlItem6.TextLocation = DevExpress.Utils.Locations.Right
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(158, 17)
        '
        'layReturnReson
        '
        Me.layReturnReson.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layReturnReson1, Me.LayoutControlItem7})
        Me.layReturnReson.Location = New System.Drawing.Point(0, 135)
        Me.layReturnReson.Name = "layReturnReson"
        Me.layReturnReson.Size = New System.Drawing.Size(533, 88)
        Me.layReturnReson.Text = "علت مرجوعی"
        '
        'AddResonBTN
        '
        Me.AddResonBTN.ImageOptions.Image = CType(resources.GetObject("AddResonBTN.ImageOptions.Image"), System.Drawing.Image)
        Me.AddResonBTN.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.AddResonBTN.Location = New System.Drawing.Point(24, 183)
        Me.AddResonBTN.Name = "AddResonBTN"
        Me.AddResonBTN.Size = New System.Drawing.Size(42, 36)
        Me.AddResonBTN.StyleController = Me.MainLayout
        Me.AddResonBTN.TabIndex = 27
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.AddResonBTN
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(46, 40)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'InvoiceStatus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(553, 465)
        Me.Controls.Add(Me.MainLayout)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InvoiceStatus"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "تغییر وضعیت فاکتور"
        CType(Me.MainLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainLayout.ResumeLayout(False)
        CType(Me.txtFormatString.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueReturnReson.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPostCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSendSMS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSendNotification.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lueStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layRecievedDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layPostCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.laySendDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layReturnReson1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layReturnReson, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MainLayout As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents lueStatus As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents layStatus As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SabtBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtPostCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtRecievedDate As PelvaVel.DateBoxPro
    Friend WithEvents txtSendDate As PelvaVel.DateBoxPro
    Friend WithEvents chkSendSMS As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkSendNotification As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CancelBtn As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents laySendDate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents layRecievedDate As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents layPostCode As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lueReturnReson As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents layReturnReson1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtFormatString As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents btnSaveSetting As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents layReturnReson As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents AddResonBTN As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
End Class
