Imports Belroro.net
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' Persons and the master data around them: persons, contacts, banks, partners, account groups
''' and the lists edited in place.
''' </summary>
Public Class PersonsTests

    Public Sub New()
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
        AppVar.DefaultConnection = CustomCommand.R_DefaultConnection
        ' The program's start-up user, as StartUpInit sets it before any job.
        AppVar.CurrentUser = UsermanagerCls.Users.SystemStartUpUser
    End Sub

    Private Shared Function Scalar(ByVal Sql As String, ByVal ParamArray Pairs As Object()) As Object
        Using Cmd As New CustomCommand(Sql, Nothing, CommandType.Text)
            Cmd.Parameters(Pairs)
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function NewContact(ByVal Name As String, ByVal Mobile As String) As ContactCLS
        Dim C As New ContactCLS(0, False) With {.Name = Name, .Address = "Street 1", .Company = "Co", .Ostan = 8, .City = 8}
        C.NoItems = {New TelNosCLS With {.Item = Mobile, .KindCode = TelTypeCLS.TelTypeEnum.Mobile, .Title = "m"},
                     New TelNosCLS With {.Item = "021-1", .KindCode = TelTypeCLS.TelTypeEnum.Tel, .Title = "t"}}
        Return C
    End Function

    ''' <summary>
    ''' Defining a person (AddPersonForm through PersonAccount): the account and its person record
    ''' with its contact are saved together, load back by account or by the user's code, edit, and
    ''' the person leaves with its account.
    ''' </summary>
    <Fact>
    Public Sub PersonIsCreatedLoadedEditedAndDeleted()
        Dim Title As String = "P" & Guid.NewGuid().ToString("N")
        Dim UserCode As Long = CLng(Date.Now.Ticks Mod 1000000000L)
        Dim P As New PersonAccount With {.Title = Title, .Code = UserCode, .PersonKind = 5, .Credit = 500D, .ShopName = "Shop",
                                         .VisitorColor = Drawing.Color.Red}
        P.ContactInfo = NewContact(Title, "0912" & UserCode.ToString)
        P.Create()
        Dim Code As Integer = P.AccountCode
        Assert.True(Code > 0)
        Assert.True(P.ContactId > 0)

        Dim Loaded As New PersonAccount(Code)
        Assert.Equal(Title, Loaded.Title)
        Assert.Equal(UserCode, Loaded.Code)
        Assert.Equal(5, Loaded.PersonKind)
        Assert.Equal(500D, Loaded.Credit)
        Assert.Equal(Drawing.Color.Red.ToArgb, Loaded.VisitorColor.ToArgb)
        Assert.Equal("Street 1", Loaded.ContactInfo.Address)
        Assert.Equal(2, Loaded.ContactInfo.NoItems.Length)
        Assert.Equal(Code, New PersonAccount(0, UserCode).AccountCode)
        ' The mobile the welcome and club messages go to (AddPersonForm.SendSMS).
        Using Cmd As New CustomCommand("STPGetMobileByAccCode")
            Cmd.Parameters("@AccountSysCode", Code)
            Cmd.Parameter("@No", "", 50, ParameterDirection.InputOutput)
            Cmd.Execute()
            Assert.Equal("0912" & UserCode.ToString, CStr(Cmd.Parameter("@No")))
        End Using

        Loaded.ShopName = "Other"
        Loaded.Comment = "edited"
        Loaded.Edit()
        Dim Edited As New PersonAccount(Code)
        Assert.Equal("Other", Edited.ShopName)
        Assert.Equal("edited", Edited.Comment)

        ' With no contact left on the person, deleting it asks nothing.
        Dim Contact As ContactCLS = Edited.ContactInfo
        Edited.ContactId = 0
        Edited.Delete()
        Assert.Throws(Of EXCPersonNotFound)(Function() New PersonAccount(Code))
        Contact.RemoveContact()
    End Sub

    ''' <summary>
    ''' An invoice with no visitor, driver or distributor (ViewFactorForm asks for the person of
    ''' account 0): no person is found, even when a person has the code 0.
    ''' </summary>
    <Fact>
    Public Sub NoKeyFindsNoPerson()
        Dim P As New PersonAccount With {.Title = "P" & Guid.NewGuid().ToString("N"), .Code = 0}
        P.Create()
        Try
            Assert.ThrowsAny(Of Exception)(Function() New PersonAccount(0, 0L, False))
        Finally
            P.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' The person pickers (PersonAccount.AccountsList) list every person with the persons policy,
    ''' only the customers with the customers policy alone, and none without either.
    ''' </summary>
    <Fact>
    Public Sub PersonListFollowsThePolicies()
        Dim Customer As New PersonAccount With {.Title = "C" & Guid.NewGuid().ToString("N"), .PersonKind = 5}
        Customer.Create()
        Dim Supplier As New PersonAccount With {.Title = "S" & Guid.NewGuid().ToString("N"), .PersonKind = 3}
        Supplier.Create()
        Try
            Dim ListOf = Function(Person As Boolean, Cust As Boolean) As DataTable
                             Using Cmd As New CustomCommand("STPListAccountForInvoice")
                                 Cmd.Parameters("SecurityLevel", 3, "Person", Person, "customer", Cust)
                                 Return Cmd.Fill
                             End Using
                         End Function
            Dim Has = Function(T As DataTable, Code As Integer) T.Select("AccountSysCode=" & Code).Length = 1
            Dim All As DataTable = ListOf(True, False)
            Assert.True(Has(All, Customer.AccountCode) And Has(All, Supplier.AccountCode))
            Dim Customers As DataTable = ListOf(False, True)
            Assert.True(Has(Customers, Customer.AccountCode))
            Assert.False(Has(Customers, Supplier.AccountCode))
            Assert.Equal(0, ListOf(False, False).Rows.Count)
        Finally
            Customer.Delete()
            Supplier.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' A discount card number (AddPersonForm, DiscountCardForm) may belong to one person only.
    ''' </summary>
    <Fact>
    Public Sub DiscountCardNumberBelongsToOnePerson()
        Dim CardNo As String = "6037" & (Date.Now.Ticks Mod 1000000000000L).ToString("000000000000")
        Dim Holder As New PersonAccount With {.Title = "H" & Guid.NewGuid().ToString("N"), .PersonKind = 4, .CardNo = CardNo}
        Holder.Create()
        Try
            Dim Exists = Function(AccountCode As Integer) As Boolean
                             Dim comm As New CustomCommand("STPIsCardTakhfifNoExist", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                             comm.Parameters("CardNo", CardNo, "AccountCode", AccountCode)
                             comm.Parameter("Resault", 0, ParameterDirection.ReturnValue)
                             comm.Execute(False)
                             Dim R As Boolean = (comm.Parameter("Resault") = 1)
                             comm.Dispose()
                             Return R
                         End Function
            Assert.True(Exists(0))
            Assert.False(Exists(Holder.AccountCode))
        Finally
            Holder.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' The phone book (TelBook, AddContactForm): a contact is saved with its numbers and picture,
    ''' an edit replaces its numbers, another user's private contact is not found, and a removed
    ''' contact is gone.
    ''' </summary>
    <Fact>
    Public Sub ContactIsSavedEditedAndRemoved()
        Dim Name As String = "T" & Guid.NewGuid().ToString("N")
        Dim C As ContactCLS = NewContact(Name, "09120000001")
        C.Image = New Byte() {1, 2, 3}
        C.AddContact()
        Dim Id As Integer = C.ContactID
        Assert.True(Id > 0)
        Assert.True(TelBook.ContactsList().Select("ID=" & Id).Length = 1)

        Dim Loaded As New ContactCLS(Id, True)
        Assert.Equal(Name, Loaded.Name)
        Assert.Equal("تهران", Loaded.OstanName)
        Assert.Equal(2, Loaded.NoItems.Length)
        Using Cmd As New CustomCommand("STPGetContactImage")
            Cmd.Parameters("ContactID", Id)
            Assert.Equal(New Byte() {1, 2, 3}, CType(Cmd.ExecuteScalar(), Byte()))
        End Using

        Loaded.NoItems = {New TelNosCLS With {.Item = "09129999999", .KindCode = TelTypeCLS.TelTypeEnum.Mobile, .Title = ""}}
        Loaded.EditContact()
        Assert.Equal("09129999999", New ContactCLS(Id, True).NoItems.Single().Item)

        Loaded.OwnerUserID = 99999
        Loaded.EditContact()
        Assert.Throws(Of ContactCLS.EXPContactNotFoundException)(Sub() Call New ContactCLS(Id, True).LoadContact())

        Loaded.RemoveContact()
        Assert.Equal(0, CInt(Scalar("select count(*) from TelBook where ID = @Id", "Id", Id)))
    End Sub

    ''' <summary>
    ''' An edit that drops a contact's picture runs in the caller's transaction (as PersonAccount's
    ''' edit does), so rolling that transaction back keeps the picture.
    ''' </summary>
    <Fact>
    Public Sub ContactPictureStaysWhenTheEditIsRolledBack()
        Dim C As ContactCLS = NewContact("T" & Guid.NewGuid().ToString("N"), "09120000002")
        C.Image = New Byte() {4, 5, 6}
        C.AddContact()
        Dim Loaded As New ContactCLS(C.ContactID, True)
        Loaded.Image = Nothing
        Using CCMD As New CustomCommand("")
            CCMD.BeginTrans()
            Loaded.EditContact(CCMD)
            CCMD.RollBack()
        End Using
        Using Cmd As New CustomCommand("STPGetContactImage")
            Cmd.Parameters("ContactID", C.ContactID)
            Assert.Equal(New Byte() {4, 5, 6}, CType(Cmd.ExecuteScalar(), Byte()))
        End Using
        C.RemoveContact()
    End Sub

    ''' <summary>
    ''' A position from the visitor app ("lat,long" with a point) is stored as sent for a person with
    ''' a contact, also where the culture's decimal separator is a comma.
    ''' </summary>
    <Fact>
    Public Sub AppPositionIsStoredAsSentUnderACommaCulture()
        Dim C As ContactCLS = NewContact("L" & Guid.NewGuid().ToString("N"), "09120000003")
        C.AddContact()
        Dim Account = CInt(Scalar("insert into CodeMNGDWNTbl (FK_AccountSysCode0, Title) values (1, @T) returning AccountSysCode", "T", C.Name))
        Scalar("insert into PersonTbl (FK_AccountSysCode, ContactId) values (@A, @C)", "A", Account, "C", C.ContactID)
        Dim Old = Threading.Thread.CurrentThread.CurrentCulture
        Dim CI = CType(Globalization.CultureInfo.InvariantCulture.Clone(), Globalization.CultureInfo)
        CI.NumberFormat.NumberDecimalSeparator = "," : CI.NumberFormat.NumberGroupSeparator = "."
        Threading.Thread.CurrentThread.CurrentCulture = CI
        Try
            Call New PersonLatLong(New VisitorAndroidService.PersonLatLang With {.AccountSysCode = Account, .LatLang = "35.6892,51.389"}).Save()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = Old
        End Try
        Assert.Equal(35.6892D, CDec(Scalar("select Latitude from TelBook where ID = @Id", "Id", C.ContactID)))
        Scalar("delete from PersonTbl where FK_AccountSysCode = @A", "A", Account)
        Scalar("delete from CodeMNGDWNTbl where AccountSysCode = @A", "A", Account)
        C.RemoveContact()
    End Sub

    ''' <summary>
    ''' Defining a bank (AddBankForm through BankAccount): the account and its bank record load
    ''' back and edit.
    ''' </summary>
    <Fact>
    Public Sub BankIsCreatedLoadedAndEdited()
        Dim B As New BankAccount With {.Title = "B" & Guid.NewGuid().ToString("N"), .AccountNo = "123-4", .Iban = "IR01"}
        B.Create()
        Dim Code As Integer = B.AccountCode
        Try
            Dim Loaded As New BankAccount(Code)
            Assert.Equal("123-4", Loaded.AccountNo)
            Assert.Equal("IR01", Loaded.Iban)
            Assert.True(BankAccount.BankNameList().Select("AccountSysCode=" & Code).Length = 1)
            Loaded.TerminalNo = "T9"
            Loaded.Edit()
            Assert.Equal("T9", New BankAccount(Code).TerminalNo)
        Finally
            B.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' A person's credit (PersonCreditForm, FactorForm): its received cheques count until cleared
    ''' and its installments until paid.
    ''' </summary>
    <Fact>
    Public Sub PersonCheckAndInstallmentRemainsCountUnsettledOnly()
        Dim P As New PersonAccount With {.Title = "R" & Guid.NewGuid().ToString("N")}
        P.Create()
        Try
            Dim Doc As Integer = CInt(Scalar("insert into DocTbl (DocDate) values ('1403/01/01') returning SysCode"))
            Dim Row = Function(Amount As Decimal) CInt(Scalar("insert into DocDetailTbl (Fk_docSysCode, Fk_AccountSyscode, AmmountIN) values (@Doc, @Acc, @Amount) returning Syscode",
                                                              "Doc", Doc, "Acc", P.AccountCode, "Amount", Amount))
            Scalar("insert into CheckInTBL (FK_DocSysCode, CheckDate, Belongto, StatusID) values (@R, '1403/02/01', @Acc, 1)", "R", Row(100D), "Acc", P.AccountCode)
            Scalar("insert into CheckInTBL (FK_DocSysCode, CheckDate, Belongto, StatusID, PassDate) values (@R, '1403/02/01', @Acc, 4, '1403/02/01')", "R", Row(40D), "Acc", P.AccountCode)
            Scalar("insert into GhestInTBL (FK_DocSysCode, Date, Belongto) values (@R, '1403/03/01', @Acc)", "R", Row(30D), "Acc", P.AccountCode)
            Scalar("insert into GhestInTBL (FK_DocSysCode, Date, Belongto, PassDate) values (@R, '1403/03/01', @Acc, '1403/03/01')", "R", Row(7D), "Acc", P.AccountCode)
            Assert.Equal(100D, P.CheckRemain())
            Assert.Equal(30D, P.GhestRemain())
            Scalar("delete from DocTbl where SysCode = @Doc", "Doc", Doc)
            Assert.Equal(0D, P.CheckRemain())
        Finally
            P.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' Lists edited in place (ZoneForm, the person groups, PartnersFrm) save through the program's
    ''' AutoUpdateTable into their tables; the partners list reads back with its shares.
    ''' </summary>
    <Fact>
    Public Sub ListsEditedInPlaceAreSaved()
        Dim ZoneName As String = "Z" & Guid.NewGuid().ToString("N")
        Dim AU As New AutoUpdateTable
        AU.SelectCMd = AU.MakeCommand("[STPListZone]")
        Dim DT As DataTable = AU.FilledDT
        AU.SetDatatable(DT)
        AU.AutoUpdate = True
        DT.Rows.Add(DT.NewRow())
        DT.Rows(DT.Rows.Count - 1)("Zone") = ZoneName
        AU.Save()
        Assert.False(DT.HasErrors)
        Assert.True(CType(ContactCLS.ZoneList(), DataTable).Select("Zone='" & ZoneName & "'").Length = 1)
        Scalar("delete from ZoneTBL where Zone = @Z", "Z", ZoneName)

        Dim P As New PersonAccount With {.Title = "Partner" & Guid.NewGuid().ToString("N")}
        P.Create()
        Try
            Dim PA As New AutoUpdateTable
            PA.SelectCMd = PA.MakeCommand("[STPListPartners]")
            Dim PT As DataTable = PA.FilledDT
            PA.SetDatatable(PT)
            PA.AutoUpdate = True
            Dim R As DataRow = PT.NewRow()
            R("AccountSysCode") = P.AccountCode : R("StockPer") = 0.25D
            PT.Rows.Add(R)
            PA.Save()
            Assert.False(PT.HasErrors)
            Dim Partner As DataRow = PartnersCls.PartnersList().Select("AccountSysCode=" & P.AccountCode).Single()
            Assert.Equal(0.25D, CDec(Partner("StockPer")))
            Assert.Equal(P.Title, CStr(Partner("Title")))
            Assert.Equal(0D, CDec(Partner("Amount")))
        Finally
            Scalar("delete from PartnersTBL where AccountSysCode = @A", "A", P.AccountCode)
            P.Delete()
        End Try
    End Sub

    ''' <summary>
    ''' A person's activities (AddPersonForm): every activity is listed with the person's choice,
    ''' and the form's update procedure stores a choice and changes it.
    ''' </summary>
    <Fact>
    Public Sub PersonActivityChoiceIsStored()
        Dim P As New PersonAccount With {.Title = "A" & Guid.NewGuid().ToString("N")}
        P.Create()
        Dim Activity As Integer = CInt(Scalar("insert into PersonActivityTbl (Title) values (@T) returning ID", "T", "act" & P.AccountCode))
        Try
            Dim Choice = Function() As DataRow
                             Using Cmd As New CustomCommand("STPListPerson_Activity")
                                 Cmd.Parameters("FK_AccountsysCode", P.AccountCode)
                                 Return Cmd.Fill.Select("ID=" & Activity).Single()
                             End Using
                         End Function
            Assert.False(CBool(Choice()("ISActive")))
            For Each Active As Boolean In {True, False}
                Using Cmd As New CustomCommand("STPEditPerson_Activity")
                    Cmd.Parameters("ActivityID", Activity, "Fk_AccountSysCode", P.AccountCode, "ISActive", Active, "ActivityPer", 12.5F)
                    Cmd.Execute()
                End Using
                Assert.Equal(Active, CBool(Choice()("ISActive")))
            Next
            Assert.Equal(12.5F, CSng(Choice()("ActivityPer")))
        Finally
            P.Delete()
            Scalar("delete from PersonActivityTbl where ID = @A", "A", Activity)
        End Try
    End Sub

    ''' <summary>
    ''' Account groups (AccountsFrm, AccountUpCls): a new group loads back, and a group that holds
    ''' accounts cannot be deleted.
    ''' </summary>
    <Fact>
    Public Sub AccountGroupWithAccountsIsNotDeleted()
        Dim Code0 As Integer = CInt(Scalar("select greatest(100, max(AccountSysCode0)) + 1 + floor(random() * 100000)::integer from CodeMNGUPTbl"))
        Using Cmd As New CustomCommand("STPCreateUpAccount")
            Cmd.Parameters("AccountCode", Code0, "Kind", 2, "Title", "G" & Code0)
            Cmd.Execute()
        End Using
        Dim G As New AccountUpCls(Code0)
        Assert.Equal("G" & Code0, G.Title)
        Assert.Equal(AccountUpCls.AccountKind.Movaghat, G.Kind)
        Dim Acc As New AccountCls(CType(Code0, AccountCls.CSTAcountCode0), "in group")
        Acc.Create()
        Assert.Throws(Of MyObjects.CustomException)(Sub() G.Delete())
        Acc.Delete()
        G.Delete()
        Assert.Throws(Of AccountCls.EXPAccountNotFoundException)(Function() New AccountUpCls(Code0))
    End Sub

    ''' <summary>
    ''' A person list's row menu (PersonAccountMenus on the list's grid): every item of the menu
    ''' reaches the grid's menu, not only the first (under Mono adding an item does not take it
    ''' from its old strip).
    ''' </summary>
    <Fact>
    Public Sub PersonMenuGivesTheGridAllItsItems()
        Dim Menus As New PersonAccountMenus
        Dim Grid As New DevExpress.XtraGrid.GridControl
        Menus.Grid = Grid
        Dim Names = Grid.ContextMenuStrip.Items.Cast(Of Windows.Forms.ToolStripItem)().Select(Function(I) I.Name).ToList()
        Assert.Equal(11, Names.Count)
        Assert.Equal(11, Names.Distinct().Count())
        Assert.Contains("PersonCreditManageFRM", Names)
        Assert.Contains("DiscountCardFrm", Names)
    End Sub

    ''' <summary>
    ''' Zones (ZoneForm): a zone typed into the new item row of the list is saved by OK, the first
    ''' into the list as it opens and the next into a list that already holds rows.
    ''' </summary>
    <Fact>
    Public Sub ZoneTypedIntoTheNewItemRowIsSaved()
        Dim Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        For Each Name In {"Z" & Guid.NewGuid().ToString("N").Substring(0, 12), "Z" & Guid.NewGuid().ToString("N").Substring(0, 12)}
            Using F As New ZoneForm
                F.Show()
                Windows.Forms.Application.DoEvents()
                Dim Grid = CType(GetType(ZoneForm).GetProperty("ZoneGrid", Flags).GetValue(F), Windows.Forms.Control)
                Dim Rows = Grid.Controls.OfType(Of Windows.Forms.DataGridView)().Single()
                Dim Col = Rows.Columns.Cast(Of Windows.Forms.DataGridViewColumn)().Single(Function(c) c.DataPropertyName = "Zone").Index
                Rows.CurrentCell = Rows(Col, Rows.NewRowIndex)
                Rows.BeginEdit(True)
                Rows.EditingControl.Text = Name
                Rows.NotifyCurrentCellDirty(True)
                CType(GetType(ZoneForm).GetProperty("OkBtn", Flags).GetValue(F), DevExpress.XtraEditors.SimpleButton).PerformClick()
            End Using
            Assert.Equal(1, CInt(Scalar("select count(*) from ZoneTBL where Zone = @Z", "@Z", Name)))
        Next
    End Sub

    ''' <summary>
    ''' A new discount-card holder (AddPersonForm) saved again after a mistyped password repeat
    ''' keeps the card's ids hashed once, so the card still matches them.
    ''' </summary>
    <Fact>
    Public Sub CardHolderKeepsItsCardIdsAfterAMistypedPassword()
        Dim CardNo As String = "6037" & (Date.Now.Ticks Mod 1000000000000L).ToString("000000000000")
        Dim Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        Using F As New AddPersonForm
            Dim Box = Function(Name As String) CType(GetType(AddPersonForm).GetProperty(Name, Flags).GetValue(F), DevExpress.XtraEditors.BaseEdit)
            Dim Validate = Function() CBool(GetType(AddPersonForm).GetMethod("IsValidate", Flags).Invoke(F, Nothing))
            F.CurrentPerson = New PersonAccount
            Box("NameBox").EditValue = "K" & Guid.NewGuid().ToString("N")
            Box("PersonKindCMB").EditValue = 4
            Box("CardNoTXT").EditValue = CardNo
            ' The ids the card reader gives for this card number.
            F.CurrentPerson.IDCard1 = String.Concat({15, 10, 14, 13, 11, 12}.Select(Function(I) CardNo(I)))
            F.CurrentPerson.IDCard2 = String.Concat({13, 15, 12, 14}.Select(Function(I) CardNo(I)))
            Box("PasTXT").EditValue = "1234"
            Box("RepetPassTXT").EditValue = "1243"
            ' The password error shows in a message box, closed here.
            Dim Tick As New Windows.Forms.Timer With {.Interval = 300}
            AddHandler Tick.Tick, Sub()
                                      For Each M In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(W) W.GetType().Name.Contains("MessageBox")).ToList()
                                          M.Close()
                                      Next
                                  End Sub
            Tick.Start()
            Try
                Assert.False(Validate())
            Finally
                Tick.Dispose()
            End Try
            Box("RepetPassTXT").EditValue = "1234"
            Assert.True(Validate())
            Assert.True(F.CurrentPerson.CheckCardNo(CardNo, F.CurrentPerson.IDCard1, F.CurrentPerson.IDCard2))
        End Using
    End Sub

    ''' <summary>
    ''' A group added in the account groups window (AccountsFrm), which is then closed with its
    ''' save question answered Yes, is saved.
    ''' </summary>
    <Fact>
    Public Sub AccountGroupAddedIsSavedWhenTheWindowIsClosed()
        Dim Title As String = "G" & Guid.NewGuid().ToString("N")
        Dim Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        Dim Asked As Boolean = False
        Dim Tick As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler Tick.Tick, Sub()
                                  For Each M In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(W) W.GetType().Name.Contains("MessageBox")).ToList()
                                      Dim Yes = M.Controls.OfType(Of Windows.Forms.Button).FirstOrDefault(Function(B) B.Text.Replace("&", "") = "Yes")
                                      Asked = Asked OrElse Yes IsNot Nothing
                                      If Yes IsNot Nothing Then Yes.PerformClick() Else M.Close()
                                  Next
                              End Sub
        Try
            Using F As New AccountsFrm
                F.Show()
                GetType(AccountsFrm).GetMethod("FillData", Flags).Invoke(F, Nothing)
                Dim DT = CType(CType(GetType(AccountsFrm).GetProperty("Grid", Flags).GetValue(F), DevExpress.XtraGrid.GridControl).DataSource, DataTable)
                Dim R As DataRow = DT.NewRow()
                R("Title") = Title
                DT.Rows.Add(R)
                Tick.Start()
                F.Close()
            End Using
            Assert.True(Asked)
            Assert.Equal(1, CInt(Scalar("select count(*) from CodeMNGUPTbl where Title = @T", "T", Title)))
        Finally
            Tick.Dispose()
            Scalar("delete from CodeMNGUPTbl where Title = @T", "T", Title)
        End Try
    End Sub

    ''' <summary>
    ''' Branch contacts (AddPersonForm): the contact button on an empty branch list does nothing, and
    ''' two persons added one after the other in the window each keep their branch's new contact.
    ''' </summary>
    <Fact>
    Public Sub BranchContactsAreSavedWithTheirOwnBranches()
        Dim Title As String = "B" & Guid.NewGuid().ToString("N")
        Dim Flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public
        If AppVar.LockInfo Is Nothing Then AppVar.LockInfo = New LockCls
        ' The contact dialog the button opens is named after the branch and confirmed.
        Dim Tick As New Windows.Forms.Timer With {.Interval = 300}
        AddHandler Tick.Tick, Sub()
                                  For Each C In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(W) W.GetType().Name = "AddContactForm" AndAlso W.Visible).ToList()
                                      CType(C.GetType().GetProperty("NameBox", Flags).GetValue(C), DevExpress.XtraEditors.BaseEdit).EditValue = CType(C.GetType().GetProperty("CompanyBox", Flags).GetValue(C), Windows.Forms.Control).Text
                                      CType(C.GetType().GetProperty("AddBtn", Flags).GetValue(C), DevExpress.XtraEditors.SimpleButton).PerformClick()
                                  Next
                              End Sub
        Tick.Start()
        Try
            Using F As New AddPersonForm
                Dim Member = Function(M As String) GetType(AddPersonForm).GetProperty(M, Flags).GetValue(F)
                Dim Click = Sub(M As String) GetType(AddPersonForm).GetMethod(M, Flags).Invoke(F, {Nothing, EventArgs.Empty})
                F.CurrentPerson = New PersonAccount
                Click("BranchContactBTN_Click")
                For Each N In {"1", "2"}
                    CType(Member("NameBox"), DevExpress.XtraEditors.BaseEdit).EditValue = Title & N
                    Dim DT = CType(CType(Member("BranchGrid"), DevExpress.XtraGrid.GridControl).DataSource, DataTable)
                    Dim R As DataRow = DT.NewRow()
                    R("BranchName") = Title & N
                    DT.Rows.Add(R)
                    CType(Member("BranchView"), DevExpress.XtraGrid.Views.Grid.GridView).FocusedRowHandle = 0
                    Click("BranchContactBTN_Click")
                    Click("SabtBtn_Click")
                Next
            End Using
            Assert.Equal(2, CInt(Scalar("select count(*) from PersonBranchTbl b join TelBook t on t.ID = b.FK_TelBookID where t.Name = b.BranchName and t.Name like @T", "T", Title & "%")))
        Finally
            Tick.Dispose()
            For Each Code In {Scalar("select AccountSysCode from CodeMNGDWNTbl where Title = @T", "T", Title & "1"), Scalar("select AccountSysCode from CodeMNGDWNTbl where Title = @T", "T", Title & "2")}
                If Code IsNot Nothing Then Call New PersonAccount(CInt(Code), 0L, False).Delete()
            Next
            Scalar("delete from TelBook where Name like @T", "T", Title & "%")
        End Try
    End Sub
End Class
