''' <summary>
''' The tax-system (Moadian) settings the ribbon's MovadianSettingBtn opens: lists the TaxSetting
''' rows and edits one (memory id, private key, server address and the seller's details).
''' </summary>
Public Class MovadianSettingForm
    Inherits DevExpress.XtraEditors.XtraForm

    Private ReadOnly SettingList As New ListBox With {.Dock = DockStyle.Right, .Width = 180}
    Private ReadOnly TitleBox As New TextBox
    Private ReadOnly MemoryIdBox As New TextBox
    Private ReadOnly PrivateKeyBox As New TextBox With {.Multiline = True, .Height = 90, .ScrollBars = ScrollBars.Vertical}
    Private ReadOnly BaseUrlBox As New TextBox
    Private ReadOnly FileNameBox As New TextBox
    Private ReadOnly MeliCodeBox As New TextBox
    Private ReadOnly EconomicCodeBox As New TextBox
    Private ReadOnly ZipCodeBox As New TextBox
    Private Setting As New TaxSettingCls

    Public Shared Sub CustomShow()
        Using F As New MovadianSettingForm
            F.ShowDialog()
        End Using
    End Sub

    Public Sub New()
        Text = "تنظیمات سامانه مودیان"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterParent
        Size = New Size(640, 460)
        ' Two columns: captions get a fixed 150 pixels and the boxes take the rest. AddField adds
        ' a label and then its box, so each call fills one row.
        Dim Fields As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .AutoScroll = True}
        Fields.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 150))
        Fields.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        AddField(Fields, "عنوان", TitleBox)
        AddField(Fields, "شناسه یکتای حافظه مالیاتی", MemoryIdBox)
        AddField(Fields, "کلید خصوصی", PrivateKeyBox)
        AddField(Fields, "نشانی سامانه", BaseUrlBox)
        AddField(Fields, "نام پرونده", FileNameBox)
        AddField(Fields, "کد ملی فروشنده", MeliCodeBox)
        AddField(Fields, "کد اقتصادی فروشنده", EconomicCodeBox)
        AddField(Fields, "کد پستی فروشنده", ZipCodeBox)
        Dim NewBTN As New Button With {.Text = "جدید", .Width = 90}
        Dim SaveBTN As New Button With {.Text = "ذخیره", .Width = 90}
        ' Its DialogResult closes the modal dialog without a click handler. Making it the
        ' CancelButton lets Esc do the same.
        Dim CloseBTN As New Button With {.Text = "بستن", .Width = 90, .DialogResult = DialogResult.Cancel}
        Dim Buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 36}
        Buttons.Controls.AddRange(New Control() {SaveBTN, NewBTN, CloseBTN})
        ' Docking runs from the last control added back to the first. So Buttons claims the
        ' full-width bottom strip, SettingList takes the right edge above it, and Fields fills
        ' what remains.
        Controls.Add(Fields)
        Controls.Add(SettingList)
        Controls.Add(Buttons)
        CancelButton = CloseBTN
        ' "New" only shows an empty TaxSettingCls in the boxes. Nothing is stored until Save.
        AddHandler NewBTN.Click, Sub() ShowSetting(New TaxSettingCls)
        AddHandler SaveBTN.Click, AddressOf SaveBTN_Click
        AddHandler SettingList.SelectedIndexChanged, AddressOf SettingList_SelectedIndexChanged
        ' The list is filled on Load, after the form's controls exist, not while the constructor
        ' runs.
        AddHandler Load, Sub() LoadList()
    End Sub

    Private Shared Sub AddField(Fields As TableLayoutPanel, Caption As String, Box As TextBox)
        Box.Dock = DockStyle.Fill
        Fields.Controls.Add(New Label With {.Text = Caption, .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleRight})
        Fields.Controls.Add(Box)
    End Sub

    Private Sub LoadList()
        Try
            ' DisplayMember and ValueMember are set before DataSource so the binding uses Title
            ' for text and Id for values from the start.
            SettingList.DisplayMember = "Title"
            SettingList.ValueMember = "Id"
            SettingList.DataSource = TaxSettingCls.ComboList()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub SettingList_SelectedIndexChanged(sender As Object, e As EventArgs)
        Try
            ' While the list is being bound, SelectedValue can be the whole DataRowView instead of
            ' the Id, or Nothing. Both cases are skipped so CInt never sees them.
            If SettingList.SelectedValue Is Nothing OrElse TypeOf SettingList.SelectedValue Is DataRowView Then Exit Sub
            ' Each selection builds a fresh TaxSettingCls from the chosen Id, so any unsaved edits
            ' in the boxes are replaced.
            ShowSetting(New TaxSettingCls(CInt(SettingList.SelectedValue), ""))
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    ''' <summary>
    ''' Setting is replaced here, and SaveBTN_Click writes into whichever object was assigned last.
    ''' </summary>
    Private Sub ShowSetting(Value As TaxSettingCls)
        Setting = Value
        TitleBox.Text = Setting.Title
        MemoryIdBox.Text = Setting.Memory_Id
        PrivateKeyBox.Text = Setting.Private_Key
        BaseUrlBox.Text = Setting.BaseUrl
        FileNameBox.Text = Setting.Title_FilaName
        MeliCodeBox.Text = Setting.Seller_MeliCode
        EconomicCodeBox.Text = Setting.Seller_EconomicCode
        ZipCodeBox.Text = Setting.Seller_ZipCode
    End Sub

    Private Sub SaveBTN_Click(sender As Object, e As EventArgs)
        Try
            ' A blank memory id stops the save before anything is copied into Setting. The typed
            ' values stay in the boxes for correction.
            If MemoryIdBox.Text.Trim = "" Then
                MyErrorMsgBox(My.Resources.Tax_MemoryNotSelectedErr, Nothing, "")
                Exit Sub
            End If
            ' Every box is trimmed before it is stored, so leading or trailing spaces are never
            ' saved.
            Setting.Title = TitleBox.Text.Trim
            Setting.Memory_Id = MemoryIdBox.Text.Trim
            Setting.Private_Key = PrivateKeyBox.Text.Trim
            Setting.BaseUrl = BaseUrlBox.Text.Trim
            Setting.Title_FilaName = FileNameBox.Text.Trim
            Setting.Seller_MeliCode = MeliCodeBox.Text.Trim
            Setting.Seller_EconomicCode = EconomicCodeBox.Text.Trim
            Setting.Seller_ZipCode = ZipCodeBox.Text.Trim
            Setting.Save()
            MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            ' Rebinding shows a new or renamed title in the list. It can also reselect a row,
            ' which replaces Setting and the boxes with that row's record.
            LoadList()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
End Class
