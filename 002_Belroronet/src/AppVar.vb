' Holds the application's shared state as static members: the default database connection, the
' signed-in user, many posting account and Moein codes read from stored settings, fiscal year
' bounds, the date mode and a list of running schedules. Startup code fills these through the Set
' and Get methods. SetConnection publishes DefaultConnection to CustomCommand, which
' GetFinancialYearInfo and GetDbDate use, so it belongs before them. SetAccounts must run before
' UserAccountsSetting, or the per-user cash code would be overwritten. Option Compare Text makes
' every string comparison here case-insensitive, including version parts, server names and Shamsi
' date bounds.
Option Compare Text

Imports System.Globalization
Imports Belroro.net.AccountCls
Imports PelvaVel
Imports PelvaVel.LocalSets
Imports PelvaVel.MySetting
Imports PelvaVel.MySqlServer
Imports PelvaVel.myTools.DataTools
Imports PelvaVel.myTools.IOTools
Imports PelvaVel.MyMsg

Public Class AppVar
#Region "Public Const"
    ''' <summary>
    ''' These are the standard .NET numeric format specifiers for ToString or String.Format: "c"
    ''' gives currency, "p" gives percent (the value is multiplied by 100, so 0.25 shows as 25 %),
    ''' and "f" gives fixed-point.
    ''' </summary>
    Public Const CurrencyMask As String = "c"
    Public Const PercentMask As String = "p"
    Public Const FloatMask As String = "f"

    ''' <summary>
    ''' Assigned only by SetConnection, and then adjusted by SetConnectionAdvance. ServerName and
    ''' ISClient read its ComputerServer.
    ''' </summary>
    Public Shared DefaultConnection As MyConnection
    ''' <summary>
    ''' Each code in this group stays 0 until SetAccounts reads it from settings. A stored 0 makes
    ''' SetAccounts throw, so once it returns normally every code it reads is nonzero.
    ''' </summary>
    Public Shared OtherTafsilGroupCode As Integer
    Public Shared ReceivableAccountMoeinCode As Integer
    Public Shared PayableAccountMoeinCode As Integer
    Public Shared CheckInMoeinCode As Integer
    Public Shared CheckIn_InBankMoeinCode As Integer
    Public Shared CheckOutMoeinCode As Integer
    Public Shared CashMoeinCode As Integer
    Public Shared InvoiceSellMoeinCode As Integer
    Public Shared InvoiceBuyMoeinCode As Integer
    Public Shared InvoiceFromBuyMoeinCode As Integer
    Public Shared InvoiceFromSellMoeinCode As Integer
    Public Shared GhestInMoeinCode As Integer
    Public Shared GhestInBenefitMoeinCode As Integer
    Public Shared MaliatOutMoeinCode As Integer
    Public Shared MaliatInMoeinCode As Integer
    Public Shared AvarezOutMoeinCode As Integer
    Public Shared AvarezInMoeinCode As Integer
    Public Shared SellDiscountMoeinCode As Integer
    Public Shared BuyDiscountMoeinCode As Integer
    Public Shared TransferInMoeinCode As Integer
    Public Shared TransferOutMoeinCode As Integer
    Public Shared CostDefaultMoeinCode As Integer
    Public Shared BankMoeinCode As Integer
    Public Shared IncomeDefaultMoeinCode As Integer
    Public Shared AmvalDefualtMoeinCode As Integer
    Public Shared JariShorakaDefaultMoeinCode As Integer
    Public Shared ProfitAndLossSummaryMoeinCode As Integer

    Public Shared FirstFundMoeinCode106 As Integer
    Public Shared IncreaseOrDecreaseFundMoeinCode107 As Integer
    Public Shared LegalSavingsMoeinCode108 As Integer
    Public Shared WithdrawsMoeinCode109 As Integer
    Public Shared ProfitAndLossShareMoeinCode110 As Integer
    Public Shared ProfitAndLossSaveAccountCode As Integer
    Public Shared ProfitAndLossSaveMoeinCode111 As Integer


    Public Shared RemainStockMoeinCode75 As Integer
    Public Shared RemainStockAccountCode75 As Integer
    Public Shared ServiceSellIncomeMoeinCode115 As Integer
    Public Shared ServiceSellIncomeAccountCode115 As Integer
    Public Shared ServiceReturnBuyIncomeMoeinCode116 As Integer
    Public Shared ServiceReturnBuyIncomeAccountCode116 As Integer
    Public Shared MoreStocksIncomeMoeinCode117 As Integer
    Public Shared MoreStocksIncomeAccountCode117 As Integer
    Public Shared TransportGoodsIncomeMoeinCode118 As Integer
    Public Shared TransportGoodsIncomeAccountCode118 As Integer
    Public Shared CurrencyIncreaseIncomeMoeinCode122 As Integer
    Public Shared CurrencyIncreaseIncomeAccountCode122 As Integer
    Public Shared GoodsDecreaseCostMoeinCode151 As Integer
    Public Shared GoodsDecreaseCostAccountCode151 As Integer
    Public Shared CurrencyIncreaseCostMoeinCode159 As Integer
    Public Shared CurrencyIncreaseCostAccountCode159 As Integer
    Public Shared BankTransactionCostMoeinCode158 As Integer
    Public Shared BankTransactionCostAccountCode158 As Integer

    Public Shared TankhahGardanMoeinCode61 As Integer
    Public Shared OtherUnknowMoeinCode As Integer
#End Region
#Region "Public Var"


    Public Shared LockInfo As LockCls
    Private Shared _CurrentUser As UsermanagerCls.Users
    ''' <summary>
    ''' The setter also copies the user's UID into MyConnection and MySetting, so their per-user
    ''' work follows the new user. The value must not be Nothing, because its UID is read. IsAdmin
    ''' depends on this having been set.
    ''' </summary>
    Public Shared Property CurrentUser() As UsermanagerCls.Users
        Get
            Return _CurrentUser
        End Get
        Set(Value As UsermanagerCls.Users)
            _CurrentUser = Value
            MyConnection.R_CurrentUserID = Value.UID
            PelvaVel.MySetting.R_CurrentUserID = Value.UID
        End Set
    End Property

    Private Shared _MiladiDate As Boolean = False
    Public Shared IsEnglishLanguage As Boolean = False

    Public Shared Culcure As CultureInfo
    Public Shared LangInfFile As Integer

    Public Shared PersonInvoiceList As DataTable
    Public Shared PersonDocList As DataTable
    Public Shared VisitorList As DataTable
    ''' <summary>
    ''' Holds "miladi" or "shamsi". SetDateVars keeps it in step with MYDate.MiladiDate, so callers
    ''' should not set it on its own.
    ''' </summary>
    Public Shared DateType As String = "shamsi"
    Public Shared AppMode As AppMode
    ''' <summary>
    ''' Filled by SetAccounts. UserAccountsSetting may later replace CashAccoutCode with the user's
    ''' own cash account.
    ''' </summary>
    Public Shared CheckInAccoutCode As Integer
    Public Shared CheckIn_InBankAccoutCode As Integer
    Public Shared CheckOutAccoutCode As Integer
    Public Shared CashAccoutCode As Integer
    ''' <summary>
    ''' Not assigned in this class. AddToScadule uses TodayDate as the base for its one-day window,
    ''' and CompareDBDateToLockDate uses TodayMiladiDate as the reference day.
    ''' </summary>
    Public Shared TodayDate As String
    Public Shared TodayMiladiDate As Date

    Public Shared InvoiceSellAccountCode As Integer
    Public Shared InvoiceBuyAccountCode As Integer
    Public Shared InvoiceFromBuyAccountCode As Integer
    Public Shared InvoiceFromSellAccountCode As Integer

    Public Shared GhestInAccoutCode As Integer
    Public Shared GhestInBenefitAccoutCode As Integer

    Public Shared MaliatOutAccountCode As Integer
    Public Shared MaliatInAccountCode As Integer
    Public Shared AvarezOutAccountCode As Integer
    Public Shared AvarezInAccountCode As Integer
    Public Shared SellDiscountAccountCode As Integer
    Public Shared BuyDiscountAccountCode As Integer

    Public Shared ProfitAndLossSummaryAccountCode As Integer

    Public Shared Language As String
    Public Shared WebSiteUrl As String

    ''' <summary>
    ''' Filled by GetFinancialYearInfo from the newest FinancialYear row. IsDateBetweenPeriodDate
    ''' compares StartYearDate and EndYearDate as text.
    ''' </summary>
    Public Shared YearId As Byte
    Public Shared YearName As String
    Public Shared IsAvtiveFiscalYear As Boolean
    Public Shared StartYearDate As String
    Public Shared EndYearDate As String
    Public Shared StartYearDateMiladi As Date
    Public Shared EndYearDateMiladi As Date

    Public Shared IsFirstTimeAppOpen As Boolean

    ''' <summary>
    ''' Reads the setting once and caches it in a Static local. The cache holds only a nonzero
    ''' value: while the setting is 0 or missing, every call queries it again and returns 0.
    ''' </summary>
    Public Shared Function TransferInAccount() As Integer
        Static x As Integer = 0
        If x = 0 Then
            x = MySetting.SqlGetSetting("Program.TransferIn", 0, SettingType.Value, Nothing)
        End If
        Return x
    End Function

    ''' <summary>
    ''' Uses the same caching rule as TransferInAccount, applied to the "Program.TransferOut"
    ''' setting.
    ''' </summary>
    Public Shared Function TransferOutAccount() As Integer
        Static x As Integer = 0
        If x = 0 Then
            x = MySetting.SqlGetSetting("Program.TransferOut", 0, SettingType.Value, Nothing)
        End If
        Return x
    End Function

#End Region



    Public Shared MaxDecimalValue As Decimal = 99999999999999D

    Public Shared MainMIDIForm As MainForm = Nothing

    ''' <summary>
    ''' Read from resources once, when the class is first initialized. Later resource changes do not
    ''' reach it unless it is reassigned.
    ''' </summary>
    Public Shared MsgBoxTitle As String = My.Resources.DefaultMsgboxTitle
    Public Shared IgnorGoodDuplicate As Boolean = False
    Public Shared IgnorAccountDuplicate As Boolean = False

    Public Shared CreditPermition As CreditPermitionCST = CreditPermitionCST.AskPerMit
    Public Shared CreditPerson As CreditPersonCST = CreditPersonCST.AskPerMit
    ''' <summary>
    ''' Holds the Scadule objects that AddToScadule has started. RemovedFromScadule finds them by
    ''' SysCode and disposes them.
    ''' </summary>
    Public Shared ScaduleList As New ArrayList
    ''' <summary>
    ''' Writes the stored date mode into MYDate.MiladiDate first, then derives DateType from it, so
    ''' the two always agree after this call.
    ''' </summary>
    Public Shared Sub SetDateVars()
        MYDate.MiladiDate = MySetting.SqlGetSetting("Style.miladidate", "false", SettingType.Value, "miladidate")
        AppVar.DateType = IIf(MYDate.MiladiDate, "miladi", "shamsi")
    End Sub
    ''' <summary>
    ''' Parts are compared in order up to the first one that differs as text. The result is True when
    ''' no part differs, or when Higher is True and that part is numerically lower than the running one.
    ''' </summary>
    Public Shared Function CheckVersion(Version As String, Higher As Boolean)
        ' Both strings are split on "." into text parts. Parts are compared by index, so Version
        ' should not have more parts than the running version string.
        Dim InvalidVersion = Version.Split(".")
        Dim CurrentVersion = My.Application.Info.Version.ToString.Split(".")
        CheckVersion = True
        For i = 0 To InvalidVersion.Length - 2
            ' With Option Compare Text, matching parts are skipped as text. Val is used only on
            ' the first part that differs, so "10" is read as greater than "9".
            If InvalidVersion(i) = CurrentVersion(i) Then Continue For
            CheckVersion = Higher And Val(InvalidVersion(i)) < Val(CurrentVersion(i))
            Exit For
        Next
    End Function

    ''' <summary>
    ''' SetConnection runs first because it replaces DefaultConnection. The three flags are then
    ''' applied to the new object; setting them earlier would affect the old one.
    ''' </summary>
    Public Shared Sub SetConnectionAdvance(Optional AdminUser As Boolean = False, Optional MasterSilentMode As Boolean = False, Optional MasterClearPool As Boolean = False)
        SetConnection()
        DefaultConnection.SuspendUser = AdminUser
        DefaultConnection.SilentConnection = MasterSilentMode
        DefaultConnection.ClearPoolEachConnection = MasterClearPool
    End Sub
    ''' <summary>
    ''' If no default connection can be obtained, the application exits at once, so code after a
    ''' call to SetConnection can rely on DefaultConnection not being Nothing.
    ''' </summary>
    Public Shared Sub SetConnection()
        DefaultConnection = BelroroSqlSetting.GetDefaultConnection(True)
        If DefaultConnection Is Nothing Then
            ' Application.Exit only asks the forms to close. The End statement that follows stops
            ' the process right away, so nothing else runs with a missing connection.
            Application.Exit()
            End
        End If
        ' Hands the connection to CustomCommand, which the database reads in this class rely on.
        CustomCommand.R_DefaultConnection = DefaultConnection
    End Sub
    ''' <summary>
    ''' Reads the site address from a text file in the application folder. Any read failure, such as
    ''' a missing file, falls back to the built-in default address. NullFilter covers the case where
    ''' the file reads as empty or null.
    ''' </summary>
    Public Shared Sub SetWebSiteUrl()
        Try
            WebSiteUrl = NullFilter(System.IO.File.ReadAllText(AppCurrentDir() & "WebSiteUrl.inf"), "https://app-portal.example/")
        Catch ex As Exception
            WebSiteUrl = "https://app-portal.example/"
        End Try
    End Sub
    ''' <summary>
    ''' Loads each posting code from settings with a default of 0, and throws
    ''' EXPAccountNotFoundException at the first one still 0. Because it stops there, the later
    ''' fields keep their earlier values. Language is read only if every code before it is set. Each
    ''' exception carries a resource title, which several codes share.
    ''' </summary>
    Public Shared Sub SetAccounts()
        CheckInAccoutCode = MySetting.SqlGetSetting("Program.CheckInAccount", 0, SettingType.Value, "CheckInAccount")
        ' A value of 0 means the setting was never chosen. The exception stops startup here,
        ' before CheckIn_InBankAccoutCode and everything after it are read.
        If CheckInAccoutCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.CheckInAccountTitle)

        CheckIn_InBankAccoutCode = MySetting.SqlGetSetting("Program.CheckIn_InBankAccoutCode", 0, SettingType.Value, "CheckIn_InBankAccoutCode")
        If CheckIn_InBankAccoutCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.CheckInAccountTitle)

        CheckOutAccoutCode = MySetting.SqlGetSetting("Program.CheckOutAccoutCode", 0, SettingType.Value, "CheckOutAccoutCode")
        If CheckOutAccoutCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.CheckOutAccountTitle)
        InvoiceSellAccountCode = MySetting.SqlGetSetting("Program.InvoiceSellAccountCode", 0, SettingType.Value, "InvoiceSellAccountCode")
        If InvoiceSellAccountCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.InvoiceSellAccountTitle)
        InvoiceBuyAccountCode = MySetting.SqlGetSetting("Program.InvoiceBuyAccountCode", 0, SettingType.Value, "InvoiceBuyAccountCode")
        If InvoiceBuyAccountCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.InvoiceBuyAccountTitle)
        InvoiceFromBuyAccountCode = MySetting.SqlGetSetting("Program.InvoiceFromBuyAccountCode", 0, SettingType.Value, "InvoiceFromBuyAccountCode")
        If InvoiceFromBuyAccountCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.InvoiceFromBuyAccountTitle)
        InvoiceFromSellAccountCode = MySetting.SqlGetSetting("Program.InvoiceFromSellAccountCode", 0, SettingType.Value, "InvoiceFromSellAccountCode")
        If InvoiceFromSellAccountCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.InvoiceFromSellAccountTitle)
        CashAccoutCode = MySetting.SqlGetSetting("Program.CashAccoutCode", 0, SettingType.Value, "CashAccoutCode")
        If CashAccoutCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.CashAccountTitle)
        GhestInAccoutCode = MySetting.SqlGetSetting("Program.GhestInAccoutCode", 0, SettingType.Value, "GhestInAccoutCode")
        If GhestInAccoutCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.GhestInAccountTitle)
        GhestInBenefitAccoutCode = MySetting.SqlGetSetting("Program.GhestInBenefitAccoutCode", 0, SettingType.Value, "GhestInBenefitAccoutCode")
        If GhestInBenefitAccoutCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.GhestBenefitAccountTitle)
        MaliatOutAccountCode = MySetting.SqlGetSetting("Program.MaliatOutAccountCode", 0, SettingType.Value, "MaliatOutAccountCode")
        If MaliatOutAccountCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.MaliatOutAccountCode)
        MaliatInAccountCode = MySetting.SqlGetSetting("Program.MaliatInAccountCode", 0, SettingType.Value, "MaliatInAccountCode")
        If MaliatInAccountCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.MaliatInAccountCode)
        AvarezOutAccountCode = MySetting.SqlGetSetting("Program.AvarezOutAccountCode", 0, SettingType.Value, "AvarezOutAccountCode")
        If AvarezOutAccountCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezOutAccountCode)
        AvarezInAccountCode = MySetting.SqlGetSetting("Program.AvarezInAccountCode", 0, SettingType.Value, "AvarezInAccountCode")
        If AvarezInAccountCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        SellDiscountAccountCode = MySetting.SqlGetSetting("Program.SellDiscountAccountCode", 0, SettingType.Value, "SellDiscountAccountCode")
        If SellDiscountAccountCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezOutAccountCode)
        BuyDiscountAccountCode = MySetting.SqlGetSetting("Program.BuyDiscountAccountCode", 0, SettingType.Value, "BuyDiscountAccountCode")
        If BuyDiscountAccountCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        ProfitAndLossSummaryAccountCode = MySetting.SqlGetSetting("Program.ProfitAndLossSummaryAccountCode", 0, SettingType.Value, "ProfitAndLossSummaryAccountCode")
        If ProfitAndLossSummaryAccountCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)

        RemainStockAccountCode75 = MySetting.SqlGetSetting("Program.RemainStockAccountCode75", 0, SettingType.Value, "RemainStockAccountCode75")
        If RemainStockAccountCode75 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        ServiceSellIncomeAccountCode115 = MySetting.SqlGetSetting("Program.ServiceSellIncomeAccountCode115", 0, SettingType.Value, "ServiceSellIncomeAccountCode115")
        If ServiceSellIncomeAccountCode115 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        ServiceReturnBuyIncomeAccountCode116 = MySetting.SqlGetSetting("Program.ServiceReturnBuyIncomeAccountCode116", 0, SettingType.Value, "ServiceReturnBuyIncomeAccountCode116")
        If ServiceReturnBuyIncomeAccountCode116 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        MoreStocksIncomeAccountCode117 = MySetting.SqlGetSetting("Program.MoreStocksIncomeAccountCode117", 0, SettingType.Value, "MoreStocksIncomeAccountCode117")
        If MoreStocksIncomeAccountCode117 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        TransportGoodsIncomeAccountCode118 = MySetting.SqlGetSetting("Program.TransportGoodsIncomeAccountCode118", 0, SettingType.Value, "TransportGoodsIncomeAccountCode118")
        If TransportGoodsIncomeAccountCode118 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        CurrencyIncreaseIncomeAccountCode122 = MySetting.SqlGetSetting("Program.CurrencyIncreaseIncomeAccountCode122", 0, SettingType.Value, "CurrencyIncreaseIncomeAccountCode122")
        If CurrencyIncreaseIncomeAccountCode122 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        GoodsDecreaseCostAccountCode151 = MySetting.SqlGetSetting("Program.GoodsDecreaseCostAccountCode151", 0, SettingType.Value, "GoodsDecreaseCostAccountCode151")
        If GoodsDecreaseCostAccountCode151 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        CurrencyIncreaseCostAccountCode159 = MySetting.SqlGetSetting("Program.CurrencyIncreaseCostAccountCode159", 0, SettingType.Value, "CurrencyIncreaseCostAccountCode159")
        If CurrencyIncreaseCostAccountCode159 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        BankTransactionCostAccountCode158 = MySetting.SqlGetSetting("Program.BankTransactionCostAccountCode158", 0, SettingType.Value, "BankTransactionCostAccountCode158")
        If BankTransactionCostAccountCode158 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)

        ' Unlike the codes around it, Language is read as an application-user setting and is not
        ' checked. It falls back to its default text when unset.
        Language = MySetting.SqlGetSetting("Program.Language", "Pesian", SettingType.ApplicationUser, Nothing)
        ReceivableAccountMoeinCode = MySetting.SqlGetSetting("Program.ReceivableAccountMoeinCode", 0, SettingType.Value, "ReceivableAccountMoeinCode")
        If ReceivableAccountMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.CheckInAccountTitle)
        PayableAccountMoeinCode = MySetting.SqlGetSetting("Program.PayableAccountMoeinCode", 0, SettingType.Value, "PayableAccountMoeinCode")
        If PayableAccountMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.CheckInAccountTitle)
        CheckInMoeinCode = MySetting.SqlGetSetting("Program.CheckInMoeinCode", 0, SettingType.Value, "CheckInMoeinCode")
        If CheckInMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.CheckInAccountTitle)
        CheckIn_InBankMoeinCode = MySetting.SqlGetSetting("Program.CheckIn_InBankMoeinCode", 0, SettingType.Value, "CheckIn_InBankMoeinCode")
        If CheckIn_InBankMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.CheckInAccountTitle)
        CheckOutMoeinCode = MySetting.SqlGetSetting("Program.CheckOutMoeinCode", 0, SettingType.Value, "CheckOutMoeinCode")
        If CheckOutMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.CheckOutAccountTitle)
        InvoiceSellMoeinCode = MySetting.SqlGetSetting("Program.InvoiceSellMoeinCode", 0, SettingType.Value, "InvoiceSellMoeinCode")
        If InvoiceSellMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.InvoiceSellAccountTitle)
        InvoiceBuyMoeinCode = MySetting.SqlGetSetting("Program.InvoiceBuyMoeinCode", 0, SettingType.Value, "InvoiceBuyMoeinCode")
        If InvoiceBuyMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.InvoiceBuyAccountTitle)
        InvoiceFromBuyMoeinCode = MySetting.SqlGetSetting("Program.InvoiceFromBuyMoeinCode", 0, SettingType.Value, "InvoiceFromBuyMoeinCode")
        If InvoiceFromBuyMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.InvoiceFromBuyAccountTitle)
        InvoiceFromSellMoeinCode = MySetting.SqlGetSetting("Program.InvoiceFromSellMoeinCode", 0, SettingType.Value, "InvoiceFromSellMoeinCode")
        If InvoiceFromSellMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.InvoiceFromSellAccountTitle)
        CashMoeinCode = MySetting.SqlGetSetting("Program.CashMoeinCode", 0, SettingType.Value, "CashMoeinCode")
        If CashMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.CashAccountTitle)
        GhestInMoeinCode = MySetting.SqlGetSetting("Program.GhestInMoeinCode", 0, SettingType.Value, "GhestInMoeinCode")
        If GhestInMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.GhestInAccountTitle)
        GhestInBenefitMoeinCode = MySetting.SqlGetSetting("Program.GhestInBenefitMoeinCode", 0, SettingType.Value, "GhestInBenefitMoeinCode")
        If GhestInBenefitMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.GhestBenefitAccountTitle)
        MaliatOutMoeinCode = MySetting.SqlGetSetting("Program.MaliatOutMoeinCode", 0, SettingType.Value, "MaliatOutMoeinCode")
        If MaliatOutMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.MaliatOutAccountCode)
        MaliatInMoeinCode = MySetting.SqlGetSetting("Program.MaliatInMoeinCode", 0, SettingType.Value, "MaliatInMoeinCode")
        If MaliatInMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.MaliatInAccountCode)
        AvarezOutMoeinCode = MySetting.SqlGetSetting("Program.AvarezOutMoeinCode", 0, SettingType.Value, "AvarezOutMoeinCode")
        If AvarezOutMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezOutAccountCode)
        AvarezInMoeinCode = MySetting.SqlGetSetting("Program.AvarezInMoeinCode", 0, SettingType.Value, "AvarezInMoeinCode")
        If AvarezInMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        SellDiscountMoeinCode = MySetting.SqlGetSetting("Program.SellDiscountMoeinCode", 0, SettingType.Value, "SellDiscountMoeinCode")
        If SellDiscountMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezOutAccountCode)
        BuyDiscountMoeinCode = MySetting.SqlGetSetting("Program.BuyDiscountMoeinCode", 0, SettingType.Value, "BuyDiscountMoeinCode")
        If BuyDiscountMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        TransferInMoeinCode = MySetting.SqlGetSetting("Program.TransferInMoeinCode", 0, SettingType.Value, "TransferInMoeinCode")
        If TransferInMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        TransferOutMoeinCode = MySetting.SqlGetSetting("Program.TransferOutMoeinCode", 0, SettingType.Value, "TransferOutMoeinCode")
        If TransferOutMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        ProfitAndLossSummaryMoeinCode = MySetting.SqlGetSetting("Program.ProfitAndLossSummaryMoeinCode", 0, SettingType.Value, "ProfitAndLossSummaryMoeinCode")
        If ProfitAndLossSummaryMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        CostDefaultMoeinCode = MySetting.SqlGetSetting("Program.CostDefaultMoeinCode", 0, SettingType.Value, "CostDefaultMoeinCode")
        If CostDefaultMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        BankMoeinCode = MySetting.SqlGetSetting("Program.BankMoeinCode", 0, SettingType.Value, "BankMoeinCode")
        If BankMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        IncomeDefaultMoeinCode = MySetting.SqlGetSetting("Program.IncomeDefaultMoeinCode", 0, SettingType.Value, "IncomeDefaultMoeinCode")
        If IncomeDefaultMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        AmvalDefualtMoeinCode = MySetting.SqlGetSetting("Program.AmvalDefualtMoeinCode", 0, SettingType.Value, "AmvalDefualtMoeinCode")
        If AmvalDefualtMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        JariShorakaDefaultMoeinCode = MySetting.SqlGetSetting("Program.JariShorakaDefaultMoeinCode", 0, SettingType.Value, "JariShorakaDefaultMoeinCode")
        If JariShorakaDefaultMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        ' OtherTafsilGroupCode, read just below, is a group code rather than a Moein code, but the
        ' same rule applies: zero throws.
        OtherUnknowMoeinCode = MySetting.SqlGetSetting("Program.OtherUnknowMoeinCode", 0, SettingType.Value, "OtherUnknowMoeinCode")
        If OtherUnknowMoeinCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        OtherTafsilGroupCode = MySetting.SqlGetSetting("Program.OtherTafsilGroupCode", 0, SettingType.Value, "OtherTafsilGroupCode")
        If OtherTafsilGroupCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        FirstFundMoeinCode106 = MySetting.SqlGetSetting("Program.FirstFundMoeinCode106", 0, SettingType.Value, "FirstFundMoeinCode106")
        If FirstFundMoeinCode106 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        IncreaseOrDecreaseFundMoeinCode107 = MySetting.SqlGetSetting("Program.IncreaseOrDecreaseFundMoeinCode107", 0, SettingType.Value, "IncreaseOrDecreaseFundMoeinCode107")
        If IncreaseOrDecreaseFundMoeinCode107 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        LegalSavingsMoeinCode108 = MySetting.SqlGetSetting("Program.LegalSavingsMoeinCode108", 0, SettingType.Value, "LegalSavingsMoeinCode108")
        If LegalSavingsMoeinCode108 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        WithdrawsMoeinCode109 = MySetting.SqlGetSetting("Program.WithdrawsMoeinCode109", 0, SettingType.Value, "WithdrawsMoeinCode109")
        If WithdrawsMoeinCode109 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        ProfitAndLossShareMoeinCode110 = MySetting.SqlGetSetting("Program.ProfitAndLossShareMoeinCode110", 0, SettingType.Value, "ProfitAndLossShareMoeinCode110")
        If ProfitAndLossShareMoeinCode110 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        ProfitAndLossSaveAccountCode = MySetting.SqlGetSetting("Program.ProfitAndLossSaveAccountCode", 0, SettingType.Value, "ProfitAndLossSaveAccountCode")
        If ProfitAndLossSaveAccountCode = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        ProfitAndLossSaveMoeinCode111 = MySetting.SqlGetSetting("Program.ProfitAndLossSaveMoeinCode111", 0, SettingType.Value, "ProfitAndLossSaveMoeinCode111")
        If ProfitAndLossSaveMoeinCode111 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)

        RemainStockMoeinCode75 = MySetting.SqlGetSetting("Program.RemainStockMoeinCode75", 0, SettingType.Value, "RemainStockMoeinCode75")
        If RemainStockMoeinCode75 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        ServiceSellIncomeMoeinCode115 = MySetting.SqlGetSetting("Program.ServiceSellIncomeMoeinCode115", 0, SettingType.Value, "ServiceSellIncomeMoeinCode115")
        If ServiceSellIncomeMoeinCode115 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        ServiceReturnBuyIncomeMoeinCode116 = MySetting.SqlGetSetting("Program.ServiceReturnBuyIncomeMoeinCode116", 0, SettingType.Value, "ServiceReturnBuyIncomeMoeinCode116")
        If ServiceReturnBuyIncomeMoeinCode116 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        MoreStocksIncomeMoeinCode117 = MySetting.SqlGetSetting("Program.MoreStocksIncomeMoeinCode117", 0, SettingType.Value, "MoreStocksIncomeMoeinCode117")
        If MoreStocksIncomeMoeinCode117 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        TransportGoodsIncomeMoeinCode118 = MySetting.SqlGetSetting("Program.TransportGoodsIncomeMoeinCode118", 0, SettingType.Value, "TransportGoodsIncomeMoeinCode118")
        If TransportGoodsIncomeMoeinCode118 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        CurrencyIncreaseIncomeMoeinCode122 = MySetting.SqlGetSetting("Program.CurrencyIncreaseIncomeMoeinCode122", 0, SettingType.Value, "CurrencyIncreaseIncomeMoeinCode122")
        If CurrencyIncreaseIncomeMoeinCode122 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        GoodsDecreaseCostMoeinCode151 = MySetting.SqlGetSetting("Program.GoodsDecreaseCostMoeinCode151", 0, SettingType.Value, "GoodsDecreaseCostMoeinCode151")
        If GoodsDecreaseCostMoeinCode151 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        CurrencyIncreaseCostMoeinCode159 = MySetting.SqlGetSetting("Program.CurrencyIncreaseCostMoeinCode159", 0, SettingType.Value, "CurrencyIncreaseCostMoeinCode159")
        If CurrencyIncreaseCostMoeinCode159 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        BankTransactionCostMoeinCode158 = MySetting.SqlGetSetting("Program.BankTransactionCostMoeinCode158", 0, SettingType.Value, "BankTransactionCostMoeinCode158")
        If BankTransactionCostMoeinCode158 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
        TankhahGardanMoeinCode61 = MySetting.SqlGetSetting("Program.TankhahGardanMoeinCode61", 0, SettingType.Value, "TankhahGardanMoeinCode61")
        If TankhahGardanMoeinCode61 = 0 Then Throw New EXPAccountNotFoundException(My.Resources.AvarezInAccountCode)
    End Sub

    ''' <summary>
    ''' MainMIDIForm must already be assigned, because this sets its caption. For example, a stored
    ''' title "Branch" gives DefaultTitle &amp; " - Branch", while an empty title leaves only
    ''' DefaultTitle, since the Nothing branch adds an empty string.
    ''' </summary>
    Public Shared Sub SetProgramTitle()
        Dim Progtitle As String = MySetting.SqlGetSetting("Program.ProgramTitle", "", SettingType.Value, Nothing)
        MainMIDIForm.Text = My.Resources.DefaultTitle + IIf(Progtitle <> "", " - " & Progtitle, Nothing)
    End Sub

    Public Shared Function DatabaseVersion() As String
        DatabaseVersion = MySetting.SqlGetSetting("DatabaseVersion", "0.0.0.0", SettingType.Value, Nothing)
    End Function

    ''' <summary>
    ''' Reads the flag into IsFirstTimeAppOpen, defaulting to False when unset.
    ''' SetFirstTimeAppOpenConfig only writes the stored setting and does not change the field.
    ''' </summary>
    Public Shared Sub GetFirstTimeAppOpenConfig()
        IsFirstTimeAppOpen = MySetting.SqlGetSetting("IsFirstTimeAppOpen", False, SettingType.Value, Nothing)
    End Sub
    Public Shared Sub SetFirstTimeAppOpenConfig(value As Boolean)
        MySetting.SqlSaveSetting("IsFirstTimeAppOpen", value, SettingType.Value)
    End Sub
    ''' <summary>
    ''' Must run after SetAccounts, which sets CashAccoutCode from settings. Running it earlier
    ''' would let that value replace the user's own cash account.
    ''' </summary>
    Public Shared Sub UserAccountsSetting()

        ' Applies only when each user has a separate cash account. Otherwise the shared cash code
        ' from SetAccounts stays in place.
        If ProgramSetting.Cash.EachUserOneCashAcc = True Then AppVar.CashAccoutCode = ProgramSetting.Cash.UserCash

    End Sub
    ''' <summary>
    ''' Takes the FinancialYear row with the highest Id as the current year. If the table is empty,
    ''' Read is False and every year field keeps its previous value.
    ''' </summary>
    Public Shared Sub GetFinancialYearInfo()
        Dim Cmd_FiscalYear As New CustomCommand("select top(1) Id,Title,StartDateShamsi,StartDateMiladi,EndDateShamsi,EndDateMiladi,Active From FinancialYear order by Id Desc", Nothing, CommandType.Text, Nothing, False, False, 0)
        Try
            If Cmd_FiscalYear.Read Then

                YearId = Cmd_FiscalYear.Field("Id", 0)
                YearName = Cmd_FiscalYear.Field("Title", "")
                AppVar.StartYearDate = Cmd_FiscalYear.Field("StartDateShamsi", Nothing)
                AppVar.EndYearDate = Cmd_FiscalYear.Field("EndDateShamsi", Nothing)
                AppVar.StartYearDateMiladi = Cmd_FiscalYear.Field("StartDateMiladi", Nothing)
                AppVar.EndYearDateMiladi = Cmd_FiscalYear.Field("EndDateMiladi", Nothing)
                AppVar.IsAvtiveFiscalYear = Cmd_FiscalYear.Field("Active", Nothing)
            End If
        Catch ex As Exception
            ' A read failure only shows a message, so the year fields can be partly filled.
            MyErrorMsgBox(My.Resources.FinancialYear_ErrorWhileGettingInfo, Nothing, "")
        Finally
            ' The command is disposed in Finally, so it is released whether the read succeeds,
            ' finds no row or fails.
            Cmd_FiscalYear.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Compares the current user's group with the admin group id, so CurrentUser must be set first.
    ''' </summary>
    Public Shared Function IsAdmin() As Boolean
        IsAdmin = CurrentUser.UserGroupId = UserLoginManager.AdminGroupID
    End Function

    ''' <summary>
    ''' ".\SQLEXPRESS" gives "" (a local instance). "SRV01\SQLEXPRESS" gives "SRV01", and a plain
    ''' "SRV01" is returned as is. IIf evaluates both branches, so an error in either one, such as a
    ''' missing connection, is caught and gives "".
    ''' </summary>
    Public Shared Function ServerName() As String
        Try
            ServerName = IIf(DefaultConnection.ComputerServer.StartsWith(".\"), "", DefaultConnection.ComputerServer.Split("\")(0))
        Catch ex As Exception
            ServerName = ""
        End Try
    End Function
    ''' <summary>
    ''' True only when the database server is named and differs from this computer's name. With
    ''' Option Compare Text, "srv01" and "SRV01" count as the same machine. A local ".\" instance
    ''' gives "", so it counts as not a client.
    ''' </summary>
    Public Shared Function ISClient() As Boolean

        Dim SrvName As String = ServerName()
        ISClient = ((SrvName <> My.Computer.Name) And SrvName <> "")
    End Function

    ''' <summary>
    ''' Schedules dated later than the day after TodayDate are dropped without starting. Every other
    ''' schedule is started and then kept in ScaduleList.
    ''' </summary>
    Public Shared Sub AddToScadule(Scd As Scadule)
        If Scd.DateS > LocalSets.MYDate.AddToDate(TodayDate, 1) Then Exit Sub
        Scd.Start()
        ScaduleList.Add(Scd)
    End Sub

    ''' <summary>
    ''' Matches on SysCode, not on object identity, so a different instance with the same code
    ''' removes the stored one. It disposes and removes only the first match.
    ''' </summary>
    Public Shared Sub RemovedFromScadule(Scd As Scadule)
        For Each sfs As Scadule In ScaduleList
            If sfs.SysCode = Scd.SysCode Then
                sfs.Dispose()
                ScaduleList.Remove(sfs)
                ' Leaving right after Remove is required, because continuing a For Each over an
                ' ArrayList that was just changed would throw.
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets the system date to TodayMiladiDate when the two differ by a day or more. It then warns
    ''' the user if the database server's date falls on a different day. Any exception is shown with
    ''' an error report instead of being raised.
    ''' </summary>
    Public Shared Function CompareDBDateToLockDate() As Boolean
        Try
            If DateDiff(DateInterval.Day, Today, TodayMiladiDate.Date) <> 0 Then
                ' Assigning Today in Visual Basic changes the operating system's date, not just a
                ' variable, and needs permission to do so.
                Today = TodayMiladiDate.Date
            End If

            Dim DBDate As Date = GetDbDate()

            ' GetDbDate may return a cached value, so this compares against the first date read
            ' from the server rather than a new query.
            If DateDiff(DateInterval.Day, DBDate.Date, TodayMiladiDate.Date) <> 0 Then
                MyMsgBox(My.Resources.DBDateDifferToToday, MsgBoxStyle.Exclamation, "", Nothing, "")
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, Reflection.MethodBase.GetCurrentMethod, ""))
        End Try

    End Function

    ''' <summary>
    ''' A Date compared with Nothing is compared with its default value, so any real cached date
    ''' returns at once. Otherwise the stored procedure's output parameter is read and cached, and
    ''' later calls reuse it.
    ''' </summary>
    Public Shared Function GetDbDate() As Date
        Dim DBDate As Date = Cache.GetDate("ServerDate")
        If DBDate <> Nothing Then Return DBDate
        Dim Cmd_DbDate = New CustomCommand("[STPGetDBDate]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        Cmd_DbDate.Parameter("@DBDate", New Date, ParameterDirection.Output)
        Cmd_DbDate.Execute(False)
        GetDbDate = Cmd_DbDate.Parameter("@DBDate")
        Cache.SetDate("ServerDate", GetDbDate)
        Cmd_DbDate.Dispose()
    End Function

    ''' <summary>
    ''' Compares Shamsi dates as strings, with both bounds inclusive. This is only correct when all
    ''' dates use the same zero-padded layout, such as yyyy/mm/dd, so that text order matches date
    ''' order.
    ''' </summary>
    Public Shared Function IsDateBetweenPeriodDate(ShamsiDate As String) As Boolean
        If StartYearDate > ShamsiDate Or EndYearDate < ShamsiDate Then
            Return False
        Else
            Return True
        End If
    End Function

End Class
