Imports Belroro.net
Imports PelvaVel
Imports PelvaVel.MySqlServer

''' <summary>
''' SMS (SMSCls, SMSsendCls): messages sent through the SmsIrRestful client to the SMS gateway
''' stand-in (stubs/SmsServer, on this machine at the client's default address) with the gateway
''' keys of the program settings, each logged in the database; the received cheques and
''' installments the reminders go to. Without a key the lock is in demo mode, where the SMS
''' feature is off: the senders that check it stop before anything is sent.
''' </summary>
Public Class SmsTests

    Public Sub New()
        CustomCommand.R_DefaultConnection = BelroroSqlSetting.GetDefaultConnection(False)
        AccountingTests.StartAccounting()
        ' No key here: the demo lock, as the program runs without one.
        AppVar.LockInfo = New LockCls
        ProgramSetting.LoadUserSetting()
    End Sub

    Private Shared Function Sql(ByVal Text As String, ByVal ParamArray Pairs As Object()) As Object
        Using Cmd As New CustomCommand(Text, Nothing, CommandType.Text)
            If Pairs.Length > 0 Then Cmd.Parameters(Pairs)
            Return Cmd.ExecuteScalar()
        End Using
    End Function

    Private Shared Function NewMobile() As String
        Return "0912" & (Date.Now.Ticks Mod 10000000L).ToString("0000000")
    End Function

    ''' <summary>The log row of the last message to Mobile.</summary>
    Private Shared Function LastLog(ByVal Mobile As String) As DataRow
        Using Cmd As New CustomCommand("select * from SmsLogTbl where Mobile = @M order by ID desc limit 1", Nothing, CommandType.Text)
            Cmd.Parameters("@M", Mobile)
            Dim dt = Cmd.Fill()
            Return If(dt.Rows.Count = 0, Nothing, dt.Rows(0))
        End Using
    End Function

    ''' <summary>A person with Mobile ("" for none) in the phone book.</summary>
    Private Shared Function NewPerson(ByVal Mobile As String) As AccountCls
        Dim Person As New AccountCls(AccountCls.CSTAcountCode0.Person, "sms person " & Guid.NewGuid().ToString("N"), True)
        Person.Create()
        Dim Contact = CInt(Sql("insert into TelBook (Name) values (@T) returning ID", "@T", Person.Title))
        If Mobile <> "" Then Sql("insert into TelBookNumberTbl (FK_TelBookID, TelNo, TelNoType) values (@C, @M, 2)", "@C", Contact, "@M", Mobile)
        Sql("insert into PersonTbl (FK_AccountSysCode, ContactId) values (@A, @C)", "@A", Person.AccountCode, "@C", Contact)
        Return Person
    End Function

    Private Shared Sub DeletePerson(ByVal Person As AccountCls)
        Sql("delete from PersonTbl where FK_AccountSysCode = @A", "@A", Person.AccountCode)
        Person.Delete()
    End Sub

    ''' <summary>What SendSMS says when the lock has no SMS feature.</summary>
    Private Shared Function SmsOffText() As String
        Return New Resources.ResourceManager("Belroro.net.Resources", GetType(SMSCls).Assembly).GetString("SMSLockUnActive")
    End Function

    Private Shared Function ShamsiDay(ByVal Days As Integer) As String
        Return CStr(Sql("select FunSmsShamsiDay(@D)", "@D", Days))
    End Function

    ''' <summary>
    ''' The welcome message of a new person (AddPersonForm, AddCustomerForm): the gateway issues a
    ''' token for the settings' key pair, takes the message from the settings' line and answers
    ''' with its id, which the log keeps beside the text.
    ''' </summary>
    <Fact>
    Public Sub WelcomeMessageIsSentWithTheSettingKeysAndLogged()
        Dim Mobile = NewMobile()
        SMSCls.SendSMSWelcom(Mobile, "Welcome Tester", 0)
        Dim Log = LastLog(Mobile)
        Assert.NotNull(Log)
        Assert.True(CBool(Log("IsSuccessfull")))
        Assert.NotEqual("", CStr(Log("PanelID")))
        Assert.Contains("Welcome Tester", CStr(Log("Message")))
    End Sub

    ''' <summary>Joining the customer club sends its welcome text through the club and logs it.</summary>
    <Fact>
    Public Sub CustomerClubContactIsAddedAndSentItsWelcome()
        Dim Mobile = NewMobile()
        SMSCls.InsertToCustomerClub(Mobile, "Club Tester", 0, "1370/01/01")
        Dim Log = LastLog(Mobile)
        Assert.True(CBool(Log("IsSuccessfull")))
        Assert.NotEqual("", CStr(Log("PanelID")))
        Assert.Contains("Club Tester", CStr(Log("Message")))
    End Sub

    ''' <summary>A key the gateway does not know gets no token: the message fails and is logged so, without an id.</summary>
    <Fact>
    Public Sub AnUnknownKeyIsRefusedAndLoggedAsFailed()
        Dim Key = ProgramSetting.SMS.ApiKey
        Dim Mobile = NewMobile()
        Try
            ProgramSetting.SMS.ApiKey = "not-the-key"
            SMSCls.SendSMSWelcom(Mobile, "Refused", 0)
        Finally
            ProgramSetting.SMS.ApiKey = Key
        End Try
        Dim Log = LastLog(Mobile)
        Assert.False(CBool(Log("IsSuccessfull")))
        Assert.Equal("", CStr(Log("PanelID")))
    End Sub

    ''' <summary>Voucher, invoice and reminder messages go through SendSMS, which the demo lock stops before any send or log.</summary>
    <Fact>
    Public Sub WithoutTheSmsFeatureNothingIsSentOrLogged()
        Dim Mobile = NewMobile()
        Dim List As New List(Of SMSCls.SMSmessages) From {New SMSCls.SMSmessages With {.Message = "text", .TelNo = Mobile, .RefCode = "0"}}
        Dim ex = Assert.ThrowsAny(Of Exception)(Function() SMSCls.SendSMS(List, True, True))
        Assert.Equal(SmsOffText(), ex.Message)
        Assert.Null(LastLog(Mobile))
    End Sub

    ''' <summary>
    ''' The timer's reminder of cheques due in the settings' number of days: a due cheque whose
    ''' person has no mobile comes back by its serial; one whose person has a mobile is to be sent
    ''' (and so meets the demo lock).
    ''' </summary>
    <Fact>
    Public Sub ChequesDueAfterTheGapAreRemindedOrReportedWithoutMobile()
        ' A gap the settings form can show (up to 100 days), put back afterwards.
        Dim OldGap = MySetting.SqlGetSetting("Style.CheckSMSDayGap", Nothing, MySetting.SettingType.String)
        Dim Gap = 20 + CInt(Date.Now.Ticks Mod 80)
        MySetting.SqlSaveSetting("Style.CheckSMSDayGap", Gap, MySetting.SettingType.String)
        Dim NoMobile = NewPerson(""), WithMobile = NewPerson(NewMobile())
        Dim DocCode = AccountingTests.NewDoc(0)
        Dim Serial As Long = CLng(Date.Now.Ticks Mod 1000000000L)
        Try
            Dim Chk As New CheckInDocRow With {.SerialNo = Serial, .CheckDate = ShamsiDay(Gap), .BankName = "Mellat", .ACCNo = "S" & Serial, .Belongto = NoMobile.AccountCode}
            AccountingTests.Row(Chk, DocCode, 7000D)
            Assert.Contains(CStr(Serial), SMSsendCls.ChechkInBeforeCheckDate())

            AccountingTests.Row(New CheckInDocRow With {.SerialNo = Serial + 1, .CheckDate = ShamsiDay(Gap), .BankName = "Mellat", .ACCNo = "T" & Serial, .Belongto = WithMobile.AccountCode}, DocCode, 8000D)
            Assert.Equal(SmsOffText(), Assert.ThrowsAny(Of Exception)(Function() SMSsendCls.ChechkInBeforeCheckDate()).Message)
        Finally
            AccountingTests.DeleteDocs(DocCode)
            DeletePerson(NoMobile)
            DeletePerson(WithMobile)
            If OldGap Is Nothing Then MySetting.SqlDeleteSetting("Style.CheckSMSDayGap", MySetting.SettingType.String) Else MySetting.SqlSaveSetting("Style.CheckSMSDayGap", OldGap, MySetting.SettingType.String)
        End Try
    End Sub

    ''' <summary>
    ''' The reminder by settings asks for no dates: the list picks today up to the gap's end, hands
    ''' the range back in its parameters and lists the cheques due in it.
    ''' </summary>
    <Fact>
    Public Sub ChequeRangeListHandsBackTheRangeItChose()
        Dim Person = NewPerson(NewMobile())
        Dim DocCode = AccountingTests.NewDoc(0)
        Dim Serial As Long = CLng(Date.Now.Ticks Mod 1000000000L)
        Try
            Dim Chk As New CheckInDocRow With {.SerialNo = Serial, .CheckDate = ShamsiDay(1), .BankName = "Melli", .ACCNo = "R" & Serial, .Belongto = Person.AccountCode}
            AccountingTests.Row(Chk, DocCode, 9000D)
            Dim command As New CustomCommand("STPListCheckInForSMS")
            command.Parameter("@Startdate", "", 10, ParameterDirection.InputOutput)
            command.Parameter("@Enddate", "", 10, ParameterDirection.InputOutput)
            command.Parameter("@PeriodDays", 0, ParameterDirection.InputOutput)
            Dim dt = command.Fill()
            Dim Days = CInt(command.Parameter("@PeriodDays"))
            Assert.Equal(ShamsiDay(0), CStr(command.Parameter("@Startdate")))
            Assert.Equal(ShamsiDay(Days), CStr(command.Parameter("@Enddate")))
            Dim Row = dt.Select("SerialNo = " & Serial).Single()
            Assert.Equal(Person.AccountCode, CInt(Row("Belongto")))
            Assert.NotEqual("", CStr(Row("MobileNo")))
        Finally
            AccountingTests.DeleteDocs(DocCode)
            DeletePerson(Person)
        End Try
    End Sub

    ''' <summary>
    ''' Selected installments: only the selected ones are taken; a settled one is not reminded and
    ''' one whose person has no mobile comes back by its serial.
    ''' </summary>
    <Fact>
    Public Sub SelectedInstallmentsWithoutMobileAreReportedAndSettledOnesSkipped()
        Dim Person = NewPerson("")
        Dim DocGhest = AccountingTests.NewDoc(0), DocPass = AccountingTests.NewDoc(0)
        Try
            Dim Open As New GhestInDocRow With {.SerialNo = 71, .GhestDate = ShamsiDay(5), .Belongto = Person.AccountCode}
            AccountingTests.Row(Open, DocGhest, 1000D)
            Dim Settled As New GhestInDocRow With {.SerialNo = 72, .GhestDate = ShamsiDay(5), .Belongto = Person.AccountCode}
            AccountingTests.Row(Settled, DocGhest, 1000D)
            AccountingTests.Row(New GhestInOutDocRow(New GhestInDocRow(Settled.DetailCode)) With {.SeccondAccount = AppVar.CashAccoutCode}, DocPass, 1000D)
            Dim Selected As New DataTable
            Selected.Columns.Add("Id", GetType(Integer))
            Selected.Rows.Add(Open.DetailCode)
            Selected.Rows.Add(Settled.DetailCode)
            Assert.Equal(New List(Of String) From {"71"}, SMSsendCls.GhestInSMSsendByMultiSelect(Selected))
        Finally
            AccountingTests.DeleteDocs(DocGhest, DocPass)
            DeletePerson(Person)
        End Try
    End Sub
End Class
