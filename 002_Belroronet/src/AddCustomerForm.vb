' A dialog that creates or edits a PersonAccount. CustomShow builds the form, fills the price list
' and group lookups, and assigns CurrentPerson, whose setter copies the account into the controls
' and calls FillContactBoxes to unpack its contact items. On save, SabtBtn_Click validates,
' rebuilds the ContactCLS through AddContact, writes every control back onto CurrentPerson, then
' calls Create or Edit depending on whether AccountCode is zero, and finally sends optional SMS
' messages. Load and FormClosing restore and persist layout, bounds and the two SMS check boxes.
' AnySuccess is shared state read by the setter, SabtBtn_Click, SaveFormSetting and CustomShow.
Option Compare Text
Imports PelvaVel

Public Class AddCustomerForm
    Public Property CurrentPerson As PersonAccount
        Get
            Return _CurrentPerson
        End Get
        Set(value As PersonAccount)
            _CurrentPerson = value
            If Not _CurrentPerson Is Nothing Then
                ' The money and classification fields are skipped only when AccountCode is zero or
                ' less and a Create has already succeeded in this form. In every other case they
                ' are loaded from the account.
                If _CurrentPerson.AccountCode > 0 Or AnySuccess = False Then
                    Me.SaghfBox.EditValue = _CurrentPerson.CreditLimit
                    ' A zero group id is shown as DBNull so the lookup shows no selection.
                    ' SabtBtn_Click maps an empty lookup back to 0 through NullFilter.
                    Me.Group1CMB.EditValue = IIf(_CurrentPerson.GroupId1 = 0, DBNull.Value, _CurrentPerson.GroupId1)
                    Me.Group2CMB.EditValue = IIf(_CurrentPerson.GroupId2 = 0, DBNull.Value, _CurrentPerson.GroupId2)
                    ' A kind of 0 is displayed as 5, so a new account opens with kind 5, and
                    ' SabtBtn_Click reads that value back from the combo unless the user changes
                    ' it.
                    Me.PersonKindCMB.EditValue = IIf(_CurrentPerson.PersonKind = 0, 5, _CurrentPerson.PersonKind)
                    Me.CreditBOX.EditValue = _CurrentPerson.Credit
                    ' SelectedIndex is the zero-based position among the five entries
                    ' SegGheimatCMB adds, so SalePriceNo 0 selects SalePrice1str. SegGheimatCMB
                    ' must therefore run before this setter, as CustomShow does.
                    Me.GheimatCMB.SelectedIndex = _CurrentPerson.SalePriceNo
                    Me.SecureLevelCMB.Value = _CurrentPerson.SecureLevel
                    Me.BirthDayTXT.EditValue = _CurrentPerson.BirthDay
                End If
                Me.CodeHesabBox.EditValue = _CurrentPerson.Code
                Me.CommentBox.Text = _CurrentPerson.Comment
                ' Contact must be assigned before FillContactBoxes, because that method reads
                ' Contact rather than the account.
                Me.Contact = _CurrentPerson.ContactInfo
                Call FillContactBoxes()
                Me.NameBox.Text = _CurrentPerson.Title
                Me.MoarefBox.Text = _CurrentPerson.Introducer
            End If
        End Set
    End Property
    Dim _CurrentPerson As PersonAccount = Nothing
    ''' <summary>
    ''' Set to True only after Create succeeds in SabtBtn_Click. It changes which fields the
    ''' CurrentPerson setter fills and lets SaveFormSetting store the SMS check box choices.
    ''' </summary>
    Dim AnySuccess As Boolean = False

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Holds the contact for CurrentPerson. AddContact replaces it with a new object on each save
    ''' instead of editing it in place.
    ''' </summary>
    Dim ContactInfo As ContactCLS
    Public Property Contact As ContactCLS
        Get
            Return ContactInfo
        End Get
        Set(value As ContactCLS)
            ContactInfo = value
        End Set
    End Property
    ''' <summary>
    ''' AddContact must run before ContactInfo is assigned, or the contact loaded when the form
    ''' opened would be written back instead of the edited boxes. Any exception from validation,
    ''' Create or Edit is shown by MyErrorMsgBox, and the form stays open.
    ''' </summary>
    Private Sub SabtBtn_Click(sender As Object, e As EventArgs) Handles SabtBtn.Click
        Try
            If IsValidate() = False Then Exit Sub
            Call AddContact()
            CurrentPerson.Code = Me.CodeHesabBox.EditValue
            CurrentPerson.Comment = Me.CommentBox.Text.Trim
            CurrentPerson.ContactInfo = Me.Contact
            CurrentPerson.CreditLimit = Me.SaghfBox.EditValue
            CurrentPerson.GroupId1 = myTools.DataTools.NullFilter(Me.Group1CMB.EditValue, 0)
            CurrentPerson.GroupId2 = myTools.DataTools.NullFilter(Me.Group2CMB.EditValue, 0)
            CurrentPerson.PersonKind = myTools.DataTools.NullFilter(Me.PersonKindCMB.EditValue, 0)
            CurrentPerson.Credit = Me.CreditBOX.EditValue
            CurrentPerson.SalePriceNo = Me.GheimatCMB.SelectedIndex
            CurrentPerson.SecureLevel = Me.SecureLevelCMB.Value
            CurrentPerson.Title = Me.NameBox.Text.Trim
            CurrentPerson.BirthDay = Me.BirthDayTXT.EditValue
            CurrentPerson.Introducer = Me.MoarefBox.Text.Trim

            ' AccountCode 0 marks an account not yet stored, so it is created. Only this path sets
            ' DialogResult to OK. The edit path closes a modal form without it, and WinForms then
            ' reports Cancel, so CustomShow returns 0 after an edit.
            If Me._CurrentPerson.AccountCode = 0 Then
                CurrentPerson.Create()
                ' SendSMS runs after Create, so the AccountCode it passes to SMSCls is the value
                ' held once Create has returned.
                Call SendSMS()
                AnySuccess = True
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                CurrentPerson.Edit()
                Call SendSMS()
                Me.Close()
            End If

        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub

    ''' <summary>
    ''' Each checked option is applied to each non-empty mobile box. With both boxes filled and both
    ''' options checked, SMSCls is called four times. Exceptions are caught here, so they never
    ''' reach SabtBtn_Click and the form still closes.
    ''' </summary>
    Public Sub SendSMS()
        Try
            If Me.SendWelComMsgCHK.Checked = True Then
                If Not Me.Mobile1TXT.Text.Trim = String.Empty Then
                    SMSCls.SendSMSWelcom(Mobile1TXT.Text.Trim, CurrentPerson.Title, CurrentPerson.AccountCode)
                End If
                If Not Me.Mobile2TXT.Text.Trim = String.Empty Then
                    SMSCls.SendSMSWelcom(Mobile2TXT.Text.Trim, CurrentPerson.Title, CurrentPerson.AccountCode)
                End If
            End If
            If Me.InsertToCustomerClubCHK.Checked = True Then
                If Not Me.Mobile1TXT.Text.Trim = String.Empty Then
                    ' The birthday is passed as the control's displayed text, not the EditValue
                    ' that SabtBtn_Click stores on the account.
                    SMSCls.InsertToCustomerClub(Mobile1TXT.Text.Trim, CurrentPerson.Title, CurrentPerson.AccountCode, BirthDayTXT.Text)
                End If
                If Not Me.Mobile2TXT.Text.Trim = String.Empty Then
                    SMSCls.InsertToCustomerClub(Mobile2TXT.Text.Trim, CurrentPerson.Title, CurrentPerson.AccountCode, BirthDayTXT.Text)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when every check passes. Each failure shows a message, focuses the
    ''' offending control and leaves through Exit Function, which returns the default False.
    ''' </summary>
    Private Function IsValidate() As Boolean
        If Me.NameBox.Text.Trim = String.Empty Then
            MyMsg.MyMsgBox(My.Resources.Resources.MsgNameNotValid, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRtlReading, Me.Text, Nothing, "")
            Me.NameBox.Focus()
            Exit Function
        End If
        ' The two EditValues are compared late-bound. A credit of 600 with a limit of 500 is
        ' rejected, while equal values pass.
        If Me.CreditBOX.EditValue > Me.SaghfBox.EditValue Then
            MyMsg.MyMsgBox(My.Resources.Resources.PersonCreditIsBiggerSaghfERR, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRtlReading, Me.Text, Nothing, "")
            Me.CreditBOX.Focus()
            Exit Function
        End If
        ' A mobile number is required only when an SMS option is checked, and either of the two
        ' boxes satisfies it.
        If (Me.SendWelComMsgCHK.Checked = True Or Me.InsertToCustomerClubCHK.Checked = True) Then
            If Me.Mobile2TXT.Text.Trim = String.Empty And Me.Mobile1TXT.Text.Trim = String.Empty Then
                MyMsg.MyMsgBox(My.Resources.Resources.MobileNotInsertErr, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRtlReading, Me.Text, Nothing, "")
                Me.Mobile1TXT.Focus()
                Exit Function
            End If
        End If
        Return True
    End Function
    ''' <summary>
    ''' Builds a fresh ContactCLS from the boxes. Items are appended in a fixed order: mobile 1,
    ''' mobile 2, tel 1, tel 2, MeliCode, zip, first name, last name, father name, and each empty
    ''' box is skipped. For example, if only Mobile2 and Tel1 are filled, the array is [Mobile,
    ''' Tel]. If every box is empty, TelArray stays Nothing and NoItems becomes Nothing.
    ''' </summary>
    Private Sub AddContact()
        Dim NeedContact As Boolean = False


        Contact = New ContactCLS(0, True)
        Contact.Name = NameBox.Text
        Contact.Company = ""
        Contact.Address = AddressTXT.Text.Trim
        Contact.TelegramID = ""
        Contact.TelegramMobile = ""
        Dim NoItem As TelNosCLS
        Dim TelArray() As TelNosCLS = Nothing
        Dim i As Integer = 0
        If Not Me.Mobile1TXT.Text.Trim = String.Empty Then
            ' ReDim Preserve grows the array by one while keeping earlier items. i always holds
            ' the next free index, which is also the current count.
            ReDim Preserve TelArray(i)
            NoItem = New TelNosCLS
            NoItem.KindCode = TelTypeCLS.TelTypeEnum.Mobile
            ' Emptiness is tested on the trimmed text, but the untrimmed text is stored.
            NoItem.Item = Mobile1TXT.Text
            NoItem.Title = ""
            TelArray(i) = NoItem
            i += 1
        End If
        If Not Me.Mobile2TXT.Text.Trim = String.Empty Then
            ReDim Preserve TelArray(i)
            NoItem = New TelNosCLS
            NoItem.KindCode = TelTypeCLS.TelTypeEnum.Mobile
            NoItem.Item = Mobile2TXT.Text
            NoItem.Title = ""
            TelArray(i) = NoItem
            i += 1
        End If
        If Not Me.Tel1TXT.Text.Trim = String.Empty Then
            ReDim Preserve TelArray(i)
            NoItem = New TelNosCLS
            NoItem.KindCode = TelTypeCLS.TelTypeEnum.Tel
            NoItem.Item = Tel1TXT.Text
            NoItem.Title = ""
            TelArray(i) = NoItem
            i += 1
        End If
        If Not Me.Tel2TXT.Text.Trim = String.Empty Then
            ReDim Preserve TelArray(i)
            NoItem = New TelNosCLS
            NoItem.KindCode = TelTypeCLS.TelTypeEnum.Tel
            NoItem.Item = Tel2TXT.Text
            NoItem.Title = ""
            TelArray(i) = NoItem
            i += 1
        End If
        If Not Me.MeliCodeTXT.Text.Trim = String.Empty Then
            ReDim Preserve TelArray(i)
            NoItem = New TelNosCLS
            NoItem.KindCode = TelTypeCLS.TelTypeEnum.MeliCode
            NoItem.Item = MeliCodeTXT.Text
            NoItem.Title = ""
            TelArray(i) = NoItem
            i += 1
        End If
        If Not Me.ZipCodeTXT.Text.Trim = String.Empty Then
            ReDim Preserve TelArray(i)
            NoItem = New TelNosCLS
            NoItem.KindCode = TelTypeCLS.TelTypeEnum.ZipCode
            NoItem.Item = ZipCodeTXT.Text
            NoItem.Title = ""
            TelArray(i) = NoItem
            i += 1
        End If
        If Not Me.FirstNameBox.Text.Trim = String.Empty Then
            ReDim Preserve TelArray(i)
            NoItem = New TelNosCLS
            NoItem.KindCode = TelTypeCLS.TelTypeEnum.Name
            NoItem.Item = FirstNameBox.Text
            NoItem.Title = ""
            TelArray(i) = NoItem
            i += 1
        End If

        If Not Me.LastNameBox.Text.Trim = String.Empty Then
            ReDim Preserve TelArray(i)
            NoItem = New TelNosCLS
            NoItem.KindCode = TelTypeCLS.TelTypeEnum.Family
            NoItem.Item = LastNameBox.Text
            NoItem.Title = ""
            TelArray(i) = NoItem
            i += 1
        End If
        If Not Me.FatherNameBox.Text.Trim = String.Empty Then
            ReDim Preserve TelArray(i)
            NoItem = New TelNosCLS
            NoItem.KindCode = TelTypeCLS.TelTypeEnum.FatherName
            NoItem.Item = FatherNameBox.Text
            NoItem.Title = ""
            TelArray(i) = NoItem
            i += 1
        End If

        Contact.NoItems = TelArray
        NeedContact = True
    End Sub

    ''' <summary>
    ''' Reverses AddContact by routing each item to its box by KindCode. The first Mobile or Tel
    ''' item fills box 1, and any later one goes to box 2, so a third item of the same kind
    ''' overwrites box 2. Boxes are only written, never cleared, which relies on the fresh form
    ''' CustomShow creates.
    ''' </summary>
    Private Sub FillContactBoxes()
        If Contact Is Nothing Then Exit Sub
        Me.AddressTXT.Text = Contact.Address
        If Contact.NoItems Is Nothing Then Exit Sub
        For Each TelItem As TelNosCLS In Contact.NoItems
            ' Null entries in NoItems are skipped rather than dereferenced.
            If TelItem Is Nothing Then Continue For
            Select Case TelItem.KindCode
                Case TelTypeCLS.TelTypeEnum.Mobile
                    If Me.Mobile1TXT.Text.Trim = String.Empty Then Me.Mobile1TXT.Text = TelItem.Item Else Me.Mobile2TXT.Text = TelItem.Item
                Case TelTypeCLS.TelTypeEnum.Tel
                    If Me.Tel1TXT.Text.Trim = String.Empty Then Me.Tel1TXT.Text = TelItem.Item Else Me.Tel2TXT.Text = TelItem.Item
                Case TelTypeCLS.TelTypeEnum.MeliCode
                    Me.MeliCodeTXT.Text = TelItem.Item
                Case TelTypeCLS.TelTypeEnum.ZipCode
                    Me.ZipCodeTXT.Text = TelItem.Item
                Case TelTypeCLS.TelTypeEnum.Name
                    Me.FirstNameBox.Text = TelItem.Item
                Case TelTypeCLS.TelTypeEnum.Family
                    Me.LastNameBox.Text = TelItem.Item
                Case TelTypeCLS.TelTypeEnum.FatherName
                    Me.FatherNameBox.Text = TelItem.Item
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Shared by both group combos. Delete clears the late-bound sender, and SabtBtn_Click then
    ''' saves that group as 0 through NullFilter.
    ''' </summary>
    Private Sub Group1CMB_KeyUp(sender As Object, e As KeyEventArgs) Handles Group1CMB.KeyUp, Group2CMB.KeyUp
        If e.KeyCode = Keys.Delete Then
            sender.EditValue = Nothing
        End If
    End Sub
    ''' <summary>
    ''' PersonCode 0 opens an empty new account, and any other value loads that account.
    ''' SegGheimatCMB runs before CurrentPerson is assigned because the setter sets SelectedIndex.
    ''' The return value is the new AccountCode when DialogResult is OK, which only a successful
    ''' Create sets, and 0 otherwise.
    ''' </summary>
    Public Shared Function CustomShow(Optional PersonCode As Integer = 0) As Integer
        Dim Frm As New AddCustomerForm
        Try
            If PersonCode <> 0 Then
                Frm.SegGheimatCMB(PersonCode)
                Frm.CurrentPerson = New PersonAccount(PersonCode, 0L, False)
            Else
                Frm.SegGheimatCMB(PersonCode)
                Frm.CurrentPerson = New PersonAccount
            End If
            ' The caption depends only on whether the loaded account has a code, so it is chosen
            ' after CurrentPerson is assigned.
            Frm.Text = IIf(Frm.CurrentPerson.AccountCode = 0, My.Resources.Resources.AddPersonCap, My.Resources.Resources.EditPersonCap)
            Frm.FillGroups()
            Frm.ShowDialog()
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
        CustomShow = Frm.AnySuccess
        Frm.Dispose()
        If Frm.DialogResult = DialogResult.OK Then
            Return Frm.CurrentPerson.AccountCode
        Else
            Return 0
        End If
    End Function

    ''' <summary>
    ''' Binds the group and kind lookups to shared lists on PersonAccount. CustomShow calls it after
    ''' the setter has already assigned the EditValues.
    ''' </summary>
    Private Sub FillGroups()
        Me.Group1CMB.Properties.DataSource = PersonAccount.GroupList1
        Me.Group2CMB.Properties.DataSource = PersonAccount.GroupList2
        Me.PersonKindCMB.Properties.DataSource = PersonAccount.PersonKindList
    End Sub
    ''' <summary>
    ''' Runs on Load, after CustomShow has set CurrentPerson, so AccountCode is available here.
    ''' Features not granted by LockInfo disable their controls. Exceptions are ignored, so a failed
    ''' layout restore still lets the form open.
    ''' </summary>
    Private Sub LoadFormSetting()
        Try
            Call FormLayout.RestoreFormLayoutFromDataBase(Me.MainLayout, Me.Name)
            Call PublicTools.SetFormBounds(Me, Me.Name)
            Me.CodeHesabBox.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Person_Code)
            Me.GheimatCMB.Enabled = AppVar.LockInfo.CheckFeature(LockCls.Feature.Kala_MultiFi)
            If PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Account_Person_Add, True) Then
                Me.PersonKindCMB.Enabled = True
            Else
                Me.PersonKindCMB.Enabled = False
            End If

            If AppVar.LockInfo.CheckFeature(LockCls.Feature.SMS) = True Then
                ' Only a new account restores the remembered SMS choices. Editing an existing
                ' account always starts with both options unchecked.
                If CurrentPerson.AccountCode = 0 Then
                    Me.SendWelComMsgCHK.Checked = MySetting.SqlGetSetting("Style.SendWelComMsgCHK", "false", MySetting.SettingType.Normal, Me.Name & "SendWelComMsgCHK")

                    Me.InsertToCustomerClubCHK.Checked = MySetting.SqlGetSetting("Style.InsertToCustomerClubCHK", "false", MySetting.SettingType.Normal, Me.Name & "InsertToCustomerClubCHK")
                Else
                    Me.InsertToCustomerClubCHK.Checked = False
                    Me.SendWelComMsgCHK.Checked = False
                End If
            Else
                Me.SendWelComMsgCHK.Checked = False
                Me.SendWelComMsgCHK.Enabled = False
                Me.InsertToCustomerClubCHK.Checked = False
                Me.InsertToCustomerClubCHK.Enabled = False
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Adds the five price names in order, so each list index equals a SalePriceNo. Acc 0
    ''' preselects the first price, and an existing account gets its selection from the
    ''' CurrentPerson setter.
    ''' </summary>
    Private Sub SegGheimatCMB(Acc As Integer)
        Try
            Me.GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice1str)
            Me.GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice2str)
            Me.GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice3str)
            Me.GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice4str)
            Me.GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice5str)
            If Acc = 0 Then
                Me.GheimatCMB.Text = ProgramSetting.GoodsPrices.SalePrice1str
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The SMS choices are stored only for a new account or after a successful Create. This keeps
    ''' the forced-unchecked state of an edit from overwriting the remembered defaults. The window
    ''' bounds are stored on every close.
    ''' </summary>
    Private Sub SaveFormSetting()
        Try
            If _CurrentPerson Is Nothing OrElse _CurrentPerson.AccountCode = 0 OrElse AnySuccess Then
                MySetting.SqlSaveSetting("Style.SendWelComMsgCHK", Me.SendWelComMsgCHK.Checked, MySetting.SettingType.Normal)
                MySetting.SqlSaveSetting("Style.InsertToCustomerClubCHK", Me.InsertToCustomerClubCHK.Checked, MySetting.SettingType.Normal)
            End If
            MySetting.SqlSaveSetting("Interface." & Me.Name & "Bound", MySetting.ConvertBoundToSrting(Me.Bounds), MySetting.SettingType.Normal)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on every close path, including the Close calls after a save.
    ''' </summary>
    Private Sub FactorForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Call Me.SaveFormSetting()
        FormLayout.AddFormLayoutToDataBase(Me.MainLayout, Me.Name)
    End Sub

    Private Sub AddPersonForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadFormSetting()
    End Sub
    Private Sub AddBankForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Focus is set on Shown rather than Load because a control cannot take focus before the
        ' form is visible.
        Me.NameBox.Focus()
    End Sub
    Private Sub Form_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Shift+Enter (character 13) triggers the save button as if it were clicked, including its
        ' validation.
        If Asc(e.KeyChar) = 13 And My.Computer.Keyboard.ShiftKeyDown Then
            Me.InvokeOnClick(Me.SabtBtn, New EventArgs)
        End If
    End Sub
End Class
