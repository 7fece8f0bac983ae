Option Compare Text

Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports PelvaVel
Imports PelvaVel.myTools
Imports PelvaVel.MySqlServer
Imports PelvaVel.Networking

Partial Public Class AllProgramSettingForm
    Inherits DevExpress.XtraEditors.XtraForm


    ''' <summary>
    ''' Adds one customer-club contact through UserOfSMS.Users, then sends three messages to three
    ''' numbers through SmsIrRestful. The token has to be fetched first, because MessageSend.Send
    ''' takes it along with the MessageSendObject.
    ''' </summary>
    Private Sub SendSMSbtn_Click(sender As Object, e As EventArgs)
        Dim obj As String = ""
        Dim user As New UserOfSMS.Users
        Dim x As Integer = user.InserNewContactCustomerClub("09120000001", "YOUR_PASSWORD", "Ms", "", "Test Contact", "09120000002", "1352/02/20", obj)

        Dim objToken As New SmsIrRestful.Token()
        Dim tokenKey = objToken.GetToken("YOUR_API_KEY", "YOUR_SECRET_KEY")
        Dim objMessageSend As New SmsIrRestful.MessageSend()
        Dim objMessageSendObject As New SmsIrRestful.MessageSendObject()
        objMessageSendObject.MobileNumbers = New List(Of String)({"09120000001", "09120000003", "09170000000"}).ToArray()
        objMessageSendObject.Messages = New List(Of String)({"پیام آزمایشی", "چمپاله", "alaki"}).ToArray()
        objMessageSendObject.LineNumber = "YOUR_LINE_NUMBER"
        objMessageSendObject.CanContinueInCaseOfError = False
        Dim objMessageSendResponseObject = objMessageSend.Send(tokenKey, objMessageSendObject)

        Dim completeReagent As New SmsIrRestful.CustomerClubContact()

    End Sub
#Region ""
    ''' <summary>
    ''' One DataTable from BankNameList backs all four bank lookups. Each lookup takes its first row
    ''' only when its code property reads 0, which is while its EditValue is null or DBNull. So a
    ''' code set before this call, say 7, stays selected, and a lookup that was never set falls to
    ''' the first bank.
    ''' </summary>
    Private Sub SetBankDataSources()
        Dim dt = BankAccount.BankNameList()
        BanksNameCMB.Properties.DataSource = dt
        If BankAccountCode = 0 Then BanksNameCMB.ItemIndex = 0

        PosBankCMB.Properties.DataSource = dt
        If POSBankAccountCode = 0 Then PosBankCMB.ItemIndex = 0

        Bank1InvoieCMB.Properties.DataSource = dt
        If FirstBankAccountCode = 0 Then Bank1InvoieCMB.ItemIndex = 0

        Bank2InvoieCMB.Properties.DataSource = dt
        If SecondBankAccountCode = 0 Then Bank2InvoieCMB.ItemIndex = 0

    End Sub

    ''' <summary>
    ''' This follows the same default rule as the bank lookups: the first row of WareHouseList(0,
    ''' False) is used only when no warehouse code is set.
    ''' </summary>
    Private Sub SetWarehouseSources()
        WareHouseDefaultCMB.Properties.DataSource = GoodCls.WareHouseList(0, False)
        If WareHouseDefaultCode = 0 Then WareHouseDefaultCMB.ItemIndex = 0
    End Sub
    ''' <summary>
    ''' This uses the same first-row default, over ActiveProjectList(False).
    ''' </summary>
    Private Sub SetProjectSources()
        ProjectCMB.Properties.DataSource = ProjectFrm.ActiveProjectList(False)
        If ProjectDefaultCode = 0 Then ProjectCMB.ItemIndex = 0
    End Sub

    ''' <summary>
    ''' With no accounts, a message built from the bank group's title is shown and no default is
    ''' chosen. Otherwise the first account is taken when no code is set.
    ''' </summary>
    Private Sub SetCardTakhfifAccountSources()
        Dim dt = AccountCls.AccountsList(0, 0)
        CartTakhfifAccountCMB.Properties.DataSource = dt
        If dt.Rows.Count = 0 Then
            MyMsgBox(String.Format(My.Resources.NotAnyAccountsDefined,
                                       New AccountUpCls(AccountCls.CSTAcountCode0.Bank).Title), MsgBoxStyle.OkOnly, "", Nothing, "")
        Else
            If CatdTakhfifAccountCode = 0 Then CartTakhfifAccountCMB.ItemIndex = 0

        End If

    End Sub
    Private Sub SetCrmCostFactorSources()
        ' The cost list is read straight from InvoiceCostTbl as SysCode and Title. The table that
        ' Fill returns is bound after the command is disposed.
        Dim cmd = New CustomCommand("SELECT SysCode,Title FROM InvoiceCostTbl", Nothing, CommandType.Text, Nothing, False, False, 0)
        Dim dt = cmd.Fill()
        cmd.Dispose()
        CostFactorCMB.Properties.DataSource = dt
        If InvoiceCostCrmCode = 0 Then CostFactorCMB.ItemIndex = 0
    End Sub
    ''' <summary>
    ''' One table backs the three currency lookups, and each code property is checked on its own.
    ''' Setting only the first sign leaves the other two defaulting to the first row. An empty table
    ''' skips all three defaults and shows the no-accounts message instead.
    ''' </summary>
    Private Sub SetCurrencySignDataSources()
        Dim dt = Currency.CurrencySignList()
        FirstCurrencySignCMB.Properties.DataSource = dt
        SndCurrencySignCMB.Properties.DataSource = dt
        ThdCurrencySignCMB.Properties.DataSource = dt

        If dt.Rows.Count = 0 Then
            MyMsgBox(String.Format(My.Resources.NotAnyAccountsDefined,
                                       New AccountUpCls(AccountCls.CSTAcountCode0.Bank).Title), MsgBoxStyle.OkOnly, "", Nothing, "")
        Else
            If FirstCurrencySign = 0 Then FirstCurrencySignCMB.ItemIndex = 0
            If SndCurrencySign = 0 Then SndCurrencySignCMB.ItemIndex = 0
            If ThdCurrencySign = 0 Then ThdCurrencySignCMB.ItemIndex = 0

        End If

    End Sub

#End Region


    ''' <summary>
    ''' 0 means no bank in both directions. The setter stores DBNull for 0, and the getter turns a
    ''' null or DBNull EditValue back into 0 through NullFilter. Setting 12 gives EditValue 12 and
    ''' reads back 12. A nonzero code set before SetBankDataSources is not replaced by the first
    ''' row.
    ''' </summary>
    Public Property BankAccountCode As Integer
        Get
            Return NullFilter(BanksNameCMB.EditValue, 0)
        End Get

        Set(value As Integer)
            BanksNameCMB.EditValue = IIf(value = 0, DBNull.Value, value)

        End Set

    End Property

    ''' <summary>
    ''' This uses the same 0-to-DBNull mapping as BankAccountCode, on the warehouse lookup.
    ''' </summary>
    Public Property WareHouseDefaultCode As Integer
        Get
            Return NullFilter(WareHouseDefaultCMB.EditValue, 0)
        End Get

        Set(value As Integer)
            WareHouseDefaultCMB.EditValue = IIf(value = 0, DBNull.Value, value)

        End Set

    End Property
    ''' <summary>
    ''' This uses the same 0-to-DBNull mapping, on the project lookup.
    ''' </summary>
    Public Property ProjectDefaultCode As Integer
        Get
            Return NullFilter(ProjectCMB.EditValue, 0)
        End Get

        Set(value As Integer)
            ProjectCMB.EditValue = IIf(value = 0, DBNull.Value, value)

        End Set

    End Property

    ''' <summary>
    ''' The names are appended in price order, so index 0 is SalePrice1str and index 4 is
    ''' SalePrice5str. GroupPriceDefaultCode is used directly as that index. Any exception is
    ''' swallowed, and each call appends the five names again.
    ''' </summary>
    Private Sub SetGheimatCMB()
        Try


            GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice1str)
            GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice2str)
            GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice3str)
            GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice4str)
            GheimatCMB.Properties.Items.Add(ProgramSetting.GoodsPrices.SalePrice5str)
            GheimatCMB.SelectedIndex = ProgramSetting.Invoice.GroupPriceDefaultCode
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' This uses the same 0-to-DBNull mapping, on the invoice cost lookup.
    ''' </summary>
    Public Property InvoiceCostCrmCode As Integer
        Get
            Return NullFilter(CostFactorCMB.EditValue, 0)
        End Get

        Set(value As Integer)
            CostFactorCMB.EditValue = IIf(value = 0, DBNull.Value, value)

        End Set

    End Property


    ''' <summary>
    ''' This uses the same mapping, on the invoice's first bank lookup.
    ''' </summary>
    Public Property FirstBankAccountCode As Integer
        Get
            Return NullFilter(Bank1InvoieCMB.EditValue, 0)
        End Get

        Set(value As Integer)
            Bank1InvoieCMB.EditValue = IIf(value = 0, DBNull.Value, value)

        End Set

    End Property
    ''' <summary>
    ''' This uses the same mapping, on the invoice's second bank lookup.
    ''' </summary>
    Public Property SecondBankAccountCode As Integer
        Get
            Return NullFilter(Bank2InvoieCMB.EditValue, 0)
        End Get

        Set(value As Integer)
            Bank2InvoieCMB.EditValue = IIf(value = 0, DBNull.Value, value)

        End Set

    End Property

    ''' <summary>
    ''' This uses the same mapping, on the card discount account lookup.
    ''' </summary>
    Public Property CatdTakhfifAccountCode As Integer
        Get
            Return NullFilter(CartTakhfifAccountCMB.EditValue, 0)
        End Get

        Set(value As Integer)
            CartTakhfifAccountCMB.EditValue = IIf(value = 0, DBNull.Value, value)

        End Set

    End Property
    ''' <summary>
    ''' This uses the same mapping, on the POS bank lookup.
    ''' </summary>
    Public Property POSBankAccountCode As Integer
        Get
            Return NullFilter(PosBankCMB.EditValue, 0)
        End Get

        Set(value As Integer)
            PosBankCMB.EditValue = IIf(value = 0, DBNull.Value, value)

        End Set

    End Property





    ''' <summary>
    ''' The three currency sign properties share the 0-to-DBNull mapping, each on its own lookup.
    ''' </summary>
    Public Property FirstCurrencySign As Integer
        Get
            Return NullFilter(FirstCurrencySignCMB.EditValue, 0)
        End Get

        Set(value As Integer)
            FirstCurrencySignCMB.EditValue = IIf(value = 0, DBNull.Value, value)

        End Set

    End Property

    Public Property SndCurrencySign As Integer
        Get
            Return NullFilter(SndCurrencySignCMB.EditValue, 0)
        End Get

        Set(value As Integer)
            SndCurrencySignCMB.EditValue = IIf(value = 0, DBNull.Value, value)

        End Set

    End Property

    Public Property ThdCurrencySign As Integer
        Get
            Return NullFilter(ThdCurrencySignCMB.EditValue, 0)
        End Get

        Set(value As Integer)
            ThdCurrencySignCMB.EditValue = IIf(value = 0, DBNull.Value, value)

        End Set

    End Property

    ''' <summary>
    ''' Each of the three currency lookups refreshes the rate labels through UpdateRateLBLs as soon
    ''' as its value changes.
    ''' </summary>
    Private Sub FirstCurrencySignCMB_EditValueChanged(sender As Object, e As EventArgs) Handles FirstCurrencySignCMB.EditValueChanged
        UpdateRateLBLs()
    End Sub
    Private Sub SndCurrencySignCMB_EditValueChanged(sender As Object, e As EventArgs) Handles SndCurrencySignCMB.EditValueChanged
        UpdateRateLBLs()
    End Sub
    Private Sub ThdCurrencySignCMB_EditValueChanged(sender As Object, e As EventArgs) Handles ThdCurrencySignCMB.EditValueChanged
        UpdateRateLBLs()
    End Sub


    Private Sub MoreSpeedBTN_Click(sender As Object, e As EventArgs) Handles MoreSpeedBTN.Click
        Dim cCustomCommand = New CustomCommand("STPRebiuldAllIndex", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Try


            cCustomCommand.Parameters("@DBname", AppVar.DefaultConnection.DatabaseName)
            cCustomCommand.Execute(False)
            MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))

        Finally
            cCustomCommand.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' SqlErrorMessageExecute runs before EnableSqlClr. If the first throws, the second and the
    ''' success message are skipped, and the error is shown and passed through EmailErrMsg.
    ''' </summary>
    Private Sub DatabaseErrorMSGBTN_Click(sender As Object, e As EventArgs) Handles DatabaseErrorMSGBTN.Click
        Try


            InitialSettings.SqlErrorMessageExecute()
            InitialSettings.EnableSqlClr()
            MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))

        End Try

    End Sub

    ''' <summary>
    ''' Bounds are saved only from the Normal state, so closing while maximized or minimized keeps
    ''' the bounds stored earlier. The key joins "Interface.", the form's Name and "Bound".
    ''' </summary>
    Private Sub AllProgramSettingForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'اندازه گیری موقعیت صفحه 
        If WindowState = FormWindowState.Normal _
            Then MySetting.SqlSaveSetting("Interface." & Name & "Bound", MySetting.ConvertBoundToSrting(Bounds))
    End Sub

    ''' <summary>
    ''' The inner Try guards only the seeding of the dialog from the late-bound sender text. The
    ''' text is then overwritten with SelectedPath whatever the dialog returns, so Cancel writes
    ''' back the seeded folder.
    ''' </summary>
    Private Sub btnFirstBackUpPath_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnFirstBackUpPath.ButtonClick
        Try
            Try
                If sender.Text <> "" Then FolderBrowserDialog1.SelectedPath = sender.Text
            Catch ex As Exception
            End Try
            FolderBrowserDialog1.ShowDialog()
            sender.Text = FolderBrowserDialog1.SelectedPath
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try


    End Sub

    ''' <summary>
    ''' This works the same way as the first backup path button, for the second path box.
    ''' </summary>
    Private Sub btnSecondBackUpPath_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles btnSecondBackUpPath.ButtonClick
        Try
            Try
                If sender.Text <> "" Then FolderBrowserDialog1.SelectedPath = sender.Text

            Catch ex As Exception
            End Try
            FolderBrowserDialog1.ShowDialog()
            sender.Text = FolderBrowserDialog1.SelectedPath
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try

    End Sub

    Private Sub btnDefaultFormLayout_Click(sender As Object, e As EventArgs) Handles btnDefaultFormLayout.Click
        ' The question defaults to No, and only Yes goes on. The delete is limited to the current
        ' user's layouts in the current language.
        If MyMsgBox(My.Resources.DeleteFormLayoutMsg, MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then Exit Sub
        Dim cmd = New CustomCommand($"Delete FormLayoutTBL where FK_UID={AppVar.CurrentUser.UID} and LanguageId={AppVar.LangInfFile}", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            cmd.Execute(False)
            MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            cmd.Dispose()
        End Try
    End Sub

    Private Sub DeleteDocAndInvoiceLogBtn_Click(sender As Object, e As EventArgs) Handles DeleteDocAndInvoiceLogBtn.Click
        ' The loading panel opens before the question is asked. Finally therefore closes it and
        ' disposes the command on every path, including a No answer.
        Dim Lsp = Loading.Show(Me)
        Dim cmd = New CustomCommand("[STPDeleteAllLogs]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Try

            If MyMsgBox(My.Resources.Setting_DeleteAllLogs, MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question + MsgBoxStyle.YesNo, "", Nothing, "") _
                = MsgBoxResult.Yes Then
                Dim backUp = New BelroroBackup(AppVar.DefaultConnection)
                Dim backupdir = Application.StartupPath & "\Backup"
                If Not IO.Directory.Exists(backupdir) Then IO.Directory.CreateDirectory(backupdir)
                ' The name carries the current time. The minute uses "m" and is not zero-padded,
                ' so 09:05:07 becomes "09-5-07".
                Dim backupFile = backupdir & "\" & Date.Now.ToString("yyyy-MM-dd_HH-m-ss") & "_BeforeDeleteLog.MBK.Bak"
                backUp.Log_Path = backupFile
                backUp.Log_UserID = AppVar.CurrentUser.UID
                backUp.Log_UserName = AppVar.CurrentUser.UName

                ' The logs are deleted only after AutoBackup reports success. A False result shows
                ' an error and leaves all logs in place.
                If backUp.AutoBackup(backupFile) Then
                    cmd.Execute(False)
                    MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
                Else
                    MyErrorMsgBox(My.Resources.ErrTilte, Nothing, "")
                End If

            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod(), ""))
        Finally
            cmd.Dispose()
            Loading.Close(Lsp)
        End Try
    End Sub

    ''' <summary>
    ''' Each instance is a grid row that pairs a user with a cash account code.
    ''' </summary>
    Private Class UserGridObject
        Public User As UsermanagerCls.Users
        Private _CashAcc As Integer

        Public Sub New(U As UsermanagerCls.Users, CA As Integer)
            User = U
            _CashAcc = CA
        End Sub

        Public ReadOnly Property UserName As String
            Get
                Return User.UName
            End Get
        End Property

        ''' <summary>
        ''' The value is exposed as Object but stored as Integer. Nothing becomes 0, a numeric value
        ''' is converted, and DBNull or text that is not a number throws InvalidCastException.
        ''' </summary>
        Public Property CashAcc As Object
            Get
                Return NullFilter(_CashAcc, 0)
            End Get
            Set(value As Object)
                _CashAcc = value
            End Set
        End Property
    End Class


End Class
