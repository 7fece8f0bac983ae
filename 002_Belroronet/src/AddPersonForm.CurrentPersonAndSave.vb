Option Compare Text

Imports PelvaVel.MyObjects
Imports PelvaVel.myTools
Imports DevExpress.XtraTab
Imports PelvaVel
Imports DevExpress.XtraEditors.Repository
Imports System.ComponentModel
Imports DevExpress.XtraEditors

Partial Public Class AddPersonForm
    Inherits DevExpress.XtraEditors.XtraForm


    Private WithEvents Group2AU As New AutoUpdateTable()
    Private WithEvents ActivityAU As New AutoUpdateTable()
    Private WithEvents ContactAU As New AutoUpdateTable()
    Private WithEvents CreditAU As New AutoUpdateTable()
    Private WithEvents CostMountlyAU As New AutoUpdateTable()

    Public Property CurrentPerson As PersonAccount
        Get
            Return _CurrentPerson
        End Get
        Set(ByVal Value As PersonAccount)
            _CurrentPerson = Value
            If _CurrentPerson IsNot Nothing Then
                ' The first group of fields is loaded for a saved account, or while no person has
                ' yet been created on this form. After a create, SabtBtn_Click sets AnySuccess and
                ' assigns a new PersonAccount with AccountCode 0, so this block is skipped. The
                ' credit limit, groups, kinds, price level, visitors, card and password keep the
                ' previous entry's values for the next one, and only the fields after the block
                ' are reset.
                If _CurrentPerson.AccountCode > 0 Or Not AnySuccess Then
                    SaghfBox.EditValue = _CurrentPerson.CreditLimit
                    ' Zero stands for no choice. It becomes DBNull so the lookup shows empty, and
                    ' SabtBtn_Click turns an empty value back into 0 with NullFilter. For example,
                    ' GroupId1 = 0 shows a blank Group1CMB and is saved as 0 again.
                    Group1CMB.EditValue = IIf(_CurrentPerson.GroupId1 = 0, DBNull.Value, _CurrentPerson.GroupId1)
                    Group2CMB.EditValue = IIf(_CurrentPerson.GroupId2 = 0, DBNull.Value, _CurrentPerson.GroupId2)
                    PersonKindCMB.EditValue = IIf(_CurrentPerson.PersonKind = 0, DBNull.Value, _CurrentPerson.PersonKind)
                    TaxPersonKindCMB.EditValue = IIf(_CurrentPerson.TaxPersonKind = 0, DBNull.Value, _CurrentPerson.TaxPersonKind)
                    CustomerKindCMB.EditValue = IIf(_CurrentPerson.CustomerKind = 0, DBNull.Value, _CurrentPerson.CustomerKind)

                    CommercialCMB.EditValue = IIf(_CurrentPerson.Commercial = 0, DBNull.Value, _CurrentPerson.Commercial)

                    ResumeBox.EditValue = _CurrentPerson.Resumes
                    CreditBOX.EditValue = _CurrentPerson.Credit
                    ShippBox.EditValue = _CurrentPerson.ShippComment
                    ' SalePriceNo is used directly as the combo's item index and is read back from
                    ' SelectedIndex on save, so the item order must match the stored numbers.
                    GheimatCMB.SelectedIndex = _CurrentPerson.SalePriceNo
                    SecureLevelCMB.Value = _CurrentPerson.SecureLevel
                    StoreNameBOX.Text = _CurrentPerson.ShopName
                    CardNoTXT.EditValue = _CurrentPerson.CardNo
                    ' Both password boxes get the stored Pass, so the match check in IsValidate
                    ' passes if neither is edited. IsValidate rehashes only when the box no longer
                    ' equals the stored value.
                    PasTXT.EditValue = _CurrentPerson.Pass
                    RepetPassTXT.EditValue = _CurrentPerson.Pass
                    BirthDayTXT.EditValue = _CurrentPerson.BirthDay
                    ' These go through the VisitorAccountCode properties, which show 0 as an empty
                    ' lookup.
                    VisitorAccountCode1 = _CurrentPerson.Visitor1SysCode
                    VisitorAccountCode2 = _CurrentPerson.Visitor2SysCode
                End If
                CodeHesabBox.EditValue = _CurrentPerson.Code
                CommentBox.Text = _CurrentPerson.Comment
                Contact = _CurrentPerson.ContactInfo
                MoarefBox.Text = _CurrentPerson.Introducer
                NameBox.Text = _CurrentPerson.Title
                OutSidePersonCHK.Checked = _CurrentPerson.OutSidePerson
                IsDriverCHK.Checked = _CurrentPerson.IsDriver
                IsDistributorCHK.Checked = _CurrentPerson.IsDistributor
                IsEmployeeCHK.Checked = _CurrentPerson.IsEmployee
            End If
            ' This runs after every assignment, also for a new person, whose AccountCode 0 is then
            ' passed to the list procedures.
            FillGoodGroups()
        End Set
    End Property
    ''' <summary>
    ''' Each detail table is bound the same way. Its select command is set first, from a stored
    ''' procedure and the person's account code, and only then is the grid bound to FilledDT, with
    ''' AutoUpdate and ContinueWithError switched on. The parameter name differs between procedures
    ''' and must match each procedure's own parameter.
    ''' </summary>
    Private Sub FillGoodGroups()
        Group1AU.SelectCMd = Group1AU.MakeCommand("STPListGoodGroup1InPersonNew", New SqlClient.SqlParameter("@AccountSysCode", CurrentPerson.AccountCode))
        Group1Grid.DataSource = Group1AU.FilledDT
        Group1AU.AutoUpdate = True
        Group1AU.ContinueWithError = True

        Group2AU.SelectCMd = Group2AU.MakeCommand("STPListGoodGroup2InPersonNew", New SqlClient.SqlParameter("@AccountSysCode", CurrentPerson.AccountCode))
        Group2Grid.DataSource = Group2AU.FilledDT
        Group2AU.AutoUpdate = True
        Group2AU.ContinueWithError = True

        CreditAU.SelectCMd = CreditAU.MakeCommand("STPListPersonCredit", New SqlClient.SqlParameter("@AccountSysCode", CurrentPerson.AccountCode))
        CreditsGrid.DataSource = CreditAU.FilledDT
        CreditAU.AutoUpdate = True
        CreditAU.ContinueWithError = True

        ActivityAU.SelectCMd = ActivityAU.MakeCommand("STPListPerson_Activity", New SqlClient.SqlParameter("@FK_AccountsysCode", CurrentPerson.AccountCode))
        ActivityGrid.DataSource = ActivityAU.FilledDT
        ActivityAU.AutoUpdate = True
        ActivityAU.ContinueWithError = True

        CostMountlyAU.SelectCMd = CostMountlyAU.MakeCommand("STPListPerson_CostMountly", New SqlClient.SqlParameter("@FK_AccountsysCode", CurrentPerson.AccountCode))
        CostMountlyGrid.DataSource = CostMountlyAU.FilledDT
        CostMountlyAU.AutoUpdate = True
        CostMountlyAU.ContinueWithError = True

        ContactAU.SelectCMd = ContactAU.MakeCommand("STPListBranch_Person", New SqlClient.SqlParameter("@FK_AccountSysCode", CurrentPerson.AccountCode))
        BranchGrid.DataSource = ContactAU.FilledDT
        ContactAU.AutoUpdate = True
        ContactAU.ContinueWithError = True
        ' The branch rows are also scanned so that each linked phone-book entry is loaded into
        ' BranchContact, keyed by its id. A null FK_TelBookID becomes 0 through NullFilter and is
        ' skipped, and Dictionary.Add throws on a key already present.
        Dim DT As DataTable = BranchGrid.DataSource
        For Each DR As DataRow In DT.Rows
            Dim IDcontact As Integer = DataTools.NullFilter(DR.Item("FK_TelBookID"), 0)
            If IDcontact <> 0 Then
                BranchContact.Add(IDcontact, New ContactCLS(IDcontact, True))
            End If
        Next

    End Sub


    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' These are the contacts of the person's branches, keyed by phone-book id and filled by
    ''' FillGoodGroups.
    ''' </summary>
    Dim BranchContact As New Dictionary(Of Integer, ContactCLS)
    Dim NewBranchContact As New Dictionary(Of Integer, ContactCLS)

    ''' <summary>
    ''' The six lookup combos are bound to the shared lists on PersonAccount, whose ids the
    ''' CurrentPerson setter writes into them.
    ''' </summary>
    Private Sub FillGroups()
        Group1CMB.Properties.DataSource = PersonAccount.GroupList1
        Group2CMB.Properties.DataSource = PersonAccount.GroupList2
        PersonKindCMB.Properties.DataSource = PersonAccount.PersonKindList
        TaxPersonKindCMB.Properties.DataSource = PersonAccount.TaxPersonKindList
        CommercialCMB.Properties.DataSource = PersonAccount.CommercialList
        CustomerKindCMB.Properties.DataSource = PersonAccount.CustomerKindList
    End Sub

    ''' <summary>
    ''' Both visitor combos share one DataTable from InvoiceCls.VisitorsList(False), and with no
    ''' rows the method returns before either combo gets a data source. Each combo gets its own
    ''' LookUpEditCustomizer on the Title column, with CustomizerMNG.PersonLookUpPreFixDetected
    ''' handling its PreFixDetected event, and the customizer is kept in the combo's Tag.
    ''' </summary>
    Private Sub SetVisitorCmb()

        Dim DT As DataTable = InvoiceCls.VisitorsList(False)
        If DT.Rows.Count = 0 Then
            Exit Sub
        End If
        Visitor1SysCodeCMB.Properties.DataSource = DT
        Dim LookupCustomizer As New Customizer.LookUpEditCustomizer(Visitor1SysCodeCMB, "Title", True)
        AddHandler LookupCustomizer.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
        Visitor1SysCodeCMB.Tag = LookupCustomizer
        Visitor1SysCodeCMB.Properties.ShowFooter = False
        Visitor1SysCodeCMB.Properties.ShowHeader = False
        Visitor2SysCodeCMB.Properties.DataSource = DT
        Dim LookupCustomizer2 As New Customizer.LookUpEditCustomizer(Visitor2SysCodeCMB, "Title", True)
        AddHandler LookupCustomizer2.PreFixDetected, AddressOf CustomizerMNG.PersonLookUpPreFixDetected
        Visitor2SysCodeCMB.Tag = LookupCustomizer2
        Visitor2SysCodeCMB.Properties.ShowFooter = False
        Visitor2SysCodeCMB.Properties.ShowHeader = False
    End Sub

    ''' <summary>
    ''' An empty or DBNull lookup value reads as 0 through NullFilter, and 0 is written as DBNull,
    ''' so 0 means no visitor in both directions.
    ''' </summary>
    Public Property VisitorAccountCode1() As Integer
        Get
            Return DataTools.NullFilter(Visitor1SysCodeCMB.EditValue, 0)
        End Get
        Set(ByVal value As Integer)
            Visitor1SysCodeCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    ''' <summary>
    ''' This uses the same 0 and DBNull mapping as VisitorAccountCode1, for the second visitor
    ''' combo.
    ''' </summary>
    Public Property VisitorAccountCode2() As Integer
        Get
            Return DataTools.NullFilter(Visitor2SysCodeCMB.EditValue, 0)
        End Get
        Set(ByVal value As Integer)
            Visitor2SysCodeCMB.EditValue = IIf(value = 0, DBNull.Value, value)
        End Set
    End Property

    ''' <summary>
    ''' This wraps the form's ContactInfo. AddContactBtn_Click sets it, the CurrentPerson setter
    ''' loads it, and SabtBtn_Click copies it to the person.
    ''' </summary>
    Public Property Contact() As ContactCLS
        Get
            Return ContactInfo
        End Get
        Set(ByVal value As ContactCLS)
            ContactInfo = value
        End Set
    End Property

    Private Sub SabtBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SabtBtn.Click
        Try
            ' Validation runs before any field is copied. For card-holder persons, IsValidate
            ' itself may already set CardNo, Pass and the hashed card IDs on CurrentPerson.
            If Not IsValidate() Then Exit Sub
            CurrentPerson.Code = CodeHesabBox.EditValue
            CurrentPerson.Comment = CommentBox.Text.Trim
            CurrentPerson.OutSidePerson = OutSidePersonCHK.Checked
            CurrentPerson.IsDriver = IsDriverCHK.Checked
            CurrentPerson.IsDistributor = IsDistributorCHK.Checked
            CurrentPerson.IsEmployee = IsEmployeeCHK.Checked
            CurrentPerson.ContactInfo = Contact
            CurrentPerson.CreditLimit = SaghfBox.EditValue
            CurrentPerson.GroupId1 = DataTools.NullFilter(Group1CMB.EditValue, 0)
            CurrentPerson.GroupId2 = DataTools.NullFilter(Group2CMB.EditValue, 0)
            CurrentPerson.PersonKind = DataTools.NullFilter(PersonKindCMB.EditValue, 0)
            CurrentPerson.TaxPersonKind = DataTools.NullFilter(TaxPersonKindCMB.EditValue, 0)
            CurrentPerson.Commercial = DataTools.NullFilter(CommercialCMB.EditValue, 0)
            CurrentPerson.CustomerKind = DataTools.NullFilter(CustomerKindCMB.EditValue, 0)
            CurrentPerson.ShippComment = ShippBox.Text.Trim
            CurrentPerson.Credit = CreditBOX.EditValue
            CurrentPerson.Resumes = ResumeBox.Text.Trim
            CurrentPerson.ShopName = StoreNameBOX.Text.Trim
            CurrentPerson.Introducer = MoarefBox.Text.Trim
            CurrentPerson.SalePriceNo = GheimatCMB.SelectedIndex
            CurrentPerson.SecureLevel = SecureLevelCMB.Value
            CurrentPerson.Title = NameBox.Text.Trim
            CurrentPerson.BirthDay = Me.BirthDayTXT.EditValue
            CurrentPerson.Visitor1SysCode = VisitorAccountCode1
            CurrentPerson.Visitor2SysCode = VisitorAccountCode2
            ' A new person is created and the form stays open for the next entry, while an
            ' existing one is edited and the form closes. SendSMS and SaveGoodGroups run in
            ' opposite orders in the two branches.
            If _CurrentPerson.AccountCode = 0 Then
                CurrentPerson.Create()
                SaveGoodGroups()
                SendSMS()
                AnySuccess = True
                ' Focusing StoreNameBOX and then NameBox leaves the cursor in the name box for the
                ' next entry.
                StoreNameBOX.Focus()
                NameBox.Focus()
                ' Through the setter, this new person with AccountCode 0 and AnySuccess set keeps
                ' most editor values, clears name, code, comment, contact, introducer and the
                ' check boxes, and rebinds the grids for account code 0.
                CurrentPerson = New PersonAccount
            Else
                CurrentPerson.Edit()
                SendSMS()
                SaveGoodGroups()
                Close()
            End If

        Catch ex As Exception
            ' Any failure, including one from Create or Edit, is shown here and the form stays
            ' open with its values.
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try

    End Sub

    ''' <summary>
    ''' Each failed check shows a message and leaves through Exit Function, which returns the
    ''' Boolean default False. Card and password checks apply only when the person kind is CardBox;
    ''' other kinds reach Return True after the name and credit checks.
    ''' </summary>
    Private Function IsValidate() As Boolean
        If NameBox.Text.Trim = String.Empty Then
            MyMsg.MyMsgBox(My.Resources.MsgNameNotValid, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRtlReading, Me.Text, Nothing, "")
            NameBox.Focus()
            Exit Function
        End If
        ' A credit larger than the credit limit is refused.
        If CreditBOX.EditValue > SaghfBox.EditValue Then
            MyMsg.MyMsgBox(My.Resources.PersonCreditIsBiggerSaghfERR, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRtlReading, Me.Text, Nothing, "")
            CreditBOX.Focus()
            Exit Function
        End If
        If DataTools.NullFilter(Me.PersonKindCMB.EditValue, 0) = BelroroSetting.ProgramEnums.TitleKind.CardBox Then
            ' A card holder needs a card number and both IDCard values already set on
            ' CurrentPerson.
            If CardNoTXT.Text.Trim = String.Empty Or CurrentPerson.IDCard1 = "" Or CurrentPerson.IDCard2 = "" Then
                MyMsg.MyMsgBox(My.Resources.CardTakhfifError, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRtlReading, Me.Text, Nothing, "")
                Exit Function
            End If
            ' The number is stored on the person only after the stored procedure reports it
            ' unused.
            If Me.IsCardNoExist Then
                MyMsg.MyMsgBox(My.Resources.CardNoIsDuplicate, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRtlReading, Me.Text, Nothing, "")
                Exit Function
            Else
                CurrentPerson.CardNo = CardNoTXT.EditValue

            End If
            If _CurrentPerson.AccountCode = 0 Then

                ' card IDs of a new person are hashed below, once every check has passed
            Else
                ' For a saved person, card IDs of raw length are hashed. Only when IDCard1 is not
                ' 6 characters and IDCard2 is not 4 are they taken as stored values and checked
                ' against the card number with CheckCardNo. For example, an IDCard1 of 6
                ' characters with an IDCard2 of any length leads to hashing both.
                If CurrentPerson.IDCard1.Length <> 6 And CurrentPerson.IDCard2.Length <> 4 Then

                    If Not CurrentPerson.CheckCardNo(CardNoTXT.EditValue, CurrentPerson.IDCard1, CurrentPerson.IDCard2) Then
                        MyMsg.MyMsgBox(My.Resources.CardTakhfifError, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRtlReading, Me.Text, Nothing, "")
                        Exit Function
                    End If
                Else
                    Dim shaTool As New SHA1CLS
                    CurrentPerson.IDCard1 = shaTool.passwordEncryptSHA(CurrentPerson.IDCard1)
                    CurrentPerson.IDCard2 = shaTool.passwordEncryptSHA(CurrentPerson.IDCard2)
                End If
            End If

            ' Both password boxes must be non-blank and equal.
            If PasTXT.Text.Trim = String.Empty Or RepetPassTXT.Text.Trim = String.Empty _
                Or PasTXT.EditValue <> RepetPassTXT.EditValue Then
                MyMsg.MyMsgBox(My.Resources.CardTakhfifPassError, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.MsgBoxRtlReading, Me.Text, Nothing, "")
                Exit Function
            End If
            ' A new person gets its password hashed after PersianNumToEnglishNum converts its
            ' digits, and its card IDs hashed here, after every other check has passed.
            If _CurrentPerson.AccountCode = 0 Then
                Dim shaTool As New SHA1CLS
                CurrentPerson.Pass = shaTool.passwordEncryptSHA(shaTool.PersianNumToEnglishNum(PasTXT.EditValue))
                CurrentPerson.IDCard1 = shaTool.passwordEncryptSHA(CurrentPerson.IDCard1)
                CurrentPerson.IDCard2 = shaTool.passwordEncryptSHA(CurrentPerson.IDCard2)
            Else
                ' The box still holds the stored hash unless a new password was typed, so only a
                ' changed value is converted and hashed.
                If CurrentPerson.Pass <> PasTXT.EditValue Then
                    Dim shaTool As New SHA1CLS
                    CurrentPerson.Pass = shaTool.passwordEncryptSHA(shaTool.PersianNumToEnglishNum(PasTXT.EditValue))
                End If

            End If
        End If
        Return True

    End Function

    ''' <summary>
    ''' This asks STPIsCardTakhfifNoExist about the card number together with this person's account
    ''' code, and a return value of 1 means the number exists. The command is disposed in Finally
    ''' even when Execute throws.
    ''' </summary>
    Private Function IsCardNoExist() As Boolean
        Dim comm As New MySqlServer.CustomCommand("STPIsCardTakhfifNoExist", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Try
            comm.Parameters("CardNo", CardNoTXT.EditValue, "AccountCode", _CurrentPerson.AccountCode)
            comm.Parameter("Resault", 0, ParameterDirection.ReturnValue)
            comm.Execute(False)
            IsCardNoExist = (comm.Parameter("Resault") = 1)
        Finally
            comm.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' The person's contact is edited through ContactCLS.GetContact. With no contact yet, a new one
    ''' is prefilled with the name and shop name and marked aded.
    ''' </summary>
    Private Sub AddContactBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddContactBtn.Click
        Dim p As ContactCLS = Contact
        Dim aded As Boolean = False
        If p Is Nothing Then
            p = New ContactCLS(0, True)
            p.Name = NameBox.Text
            p.Company = StoreNameBOX.Text
            aded = True
        End If
        Dim errCounter As Integer = 0
checkAgain:
        Try

            ' If GetContact hands back the same newly made object, nothing is kept and Contact
            ' becomes Nothing. A cancel raises UserCanceledException, which is ignored and leaves
            ' Contact as it was.
            Contact = ContactCLS.GetContact(p)
            If ReferenceEquals(Contact, p) And aded Then
                Contact = Nothing
            End If
        Catch ex As UserCanceledException
        Catch ex As ContactCLS.EXPContactNotFoundException
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            ' When the contact is not found, a fresh one with only the name is tried again, with
            ' no limit on these retries. aded is not reset, so a returned placeholder is dropped
            ' only when there was no contact at the start.
            p = New ContactCLS(0, True)
            p.Name = NameBox.Text
            GoTo checkAgain
        Catch ex As Exception
            ' Other errors are shown, and errCounter allows one retry with a fresh contact. A
            ' second failure leaves the Try, and because GetContact threw, Contact is not
            ' reassigned.
            MyMsg.MyMsgBox(ex.ToString, MsgBoxStyle.Critical Or MsgBoxStyle.MsgBoxRtlReading, Me.Text, Nothing, "")
            errCounter += 1
            If errCounter <= 1 Then
                p = New ContactCLS(0, True)
                p.Name = NameBox.Text
            Else
                Exit Try
            End If
            GoTo checkAgain
        End Try
        ' Focus moves on from the button in every outcome, cancel included.
        VisualTools.NextFocus(Me, AddContactBtn)
    End Sub

End Class
