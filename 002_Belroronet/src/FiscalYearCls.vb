' Computes the balances needed to close a fiscal year and open the next one, and holds shared
' helpers for the FinancialYear table. The main constructor works as of an end date. It loads
' goods remains and a profit report priced by last fee, average or FIFO, plus account remains and
' check balances. When documents are deleted, it also loads unpassed incoming checks, instalments
' and outgoing checks. It then merges each person's payable and receivable rows, sums the profit
' and records validation errors. GetFinalListForOpeningDoc and GetRemain turn those lists into
' opening-document rows and their total, and CloseFiscalYear passes the instance through a chain
' of steps inside one transaction. Option Compare Text makes every string comparison in the file,
' including those on date strings, a text comparison.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PelvaVel.MyMsg
Imports PelvaVel.myTools

Public Class FiscalYearCls
    ''' <summary>
    ''' Chooses which pair of queries the main constructor runs. The values 0, 1 and 2 are the
    ''' literal Case labels in its Select Case, so they must stay in step with it.
    ''' </summary>
    Enum benefitKindEnum As Integer
        LastFee = 0
        Avg = 1
        Fifo = 2
    End Enum
    ''' <summary>
    ''' DeleteDoc turns on several things: loading the unpassed check and instalment lists,
    ''' splitting those accounts in GetFinalListForOpeningDoc, the extra terms in GetRemain, and an
    ''' end-date-based OpeningDate. NotDeleteDoc leaves the three lists empty.
    ''' </summary>
    Enum CloseKindEnum As Integer
        NotDeleteDoc = 0
        DeleteDoc = 1
    End Enum

    ''' <summary>
    ''' Goods remains per good, color, size, expiry, serial and warehouse, each with a fee from the
    ''' pricing method chosen by benefitKind. Validation flags the close if any remain is negative.
    ''' </summary>
    Public GoodDetailRemainList As List(Of GoodDetailRemain)
    ''' <summary>
    ''' Same detail keys as GoodDetailRemainList, but the quantities are summed from inventory rows
    ''' and carry no fee.
    ''' </summary>
    Public GoodDetailInventoryRemainList As List(Of GoodDetailInventoryRemain)
    ''' <summary>
    ''' Account balances as of endDate. After ConsolidationPayReceivePersonRemain, it holds one
    ''' merged row per person for the payable and receivable codes. Validation expects its remains
    ''' to sum to zero.
    ''' </summary>
    Public AccountRemainList As List(Of AccountRemain)
    ''' <summary>
    ''' Unpassed incoming checks, filled only for DeleteDoc and otherwise an empty list, so
    ''' checkInRemain_NotPass is then 0.
    ''' </summary>
    Public CheckInList As List(Of CheckIn)
    Public GhestInList As List(Of GhestIn)
    Public CheckOutList As List(Of CheckOut)
    ''' <summary>
    ''' Profit report rows. CalculateBenefit sums them, and the row whose rowNo is 12 supplies
    ''' StockRemainAmount.
    ''' </summary>
    Public BenefitReport As List(Of BenefitModel)
    ''' <summary>
    ''' Extra rows appended to the opening list after the account rows. The constructor leaves it
    ''' empty.
    ''' </summary>
    Public PartnerBenefitList As List(Of AccountRemain)
    Public ChecksRemain As List(Of AccountRemain)
    ''' <summary>
    ''' Rebuilt on each Validation call; an empty list means both checks passed.
    ''' </summary>
    Public ErrorList As List(Of String)
    ''' <summary>
    ''' Total amountOut minus total amountIn over BenefitReport. It keeps its previous value, 0 at
    ''' first, when the report is empty.
    ''' </summary>
    Public BenefitAmount As Decimal
    Public StockRemainAmount As Decimal

    Public DocDetailDT As DataTable

    Public projetId As Integer = 0
    Public projectName As String = ""
    Public docCode As Integer = 0
    ''' <summary>
    ''' Sentinel meaning no end date was given. OpeningDate compares against this exact string, and
    ''' the first constructor never overwrites it.
    ''' </summary>
    Public endDate As String = "9999/99/99"
    ''' <summary>
    ''' ReadOnly, so only the constructors can set these two. The first constructor leaves both at
    ''' 0, which is LastFee and NotDeleteDoc.
    ''' </summary>
    Public ReadOnly benefitKind As benefitKindEnum
    Public ReadOnly CloseKind As CloseKindEnum
    Public lastYearId As Integer = 0
    ''' <summary>
    ''' Set by the main constructor to the year currently loaded in AppVar, and by the first
    ''' constructor to a blank model.
    ''' </summary>
    Public newYearInfo As FiscalYearInfoViewModel
    Public docDate As String = ""
    ''' <summary>
    ''' Snapshots of AppVar.YearId and AppVar.EndYearDate, taken in the constructor before any close
    ''' step runs.
    ''' </summary>
    Public OldYearId As Integer = 0
    Public OldEndYearDate As String = ""
    ''' <summary>
    ''' Gate checked by ConsolidationPayReceivePersonRemain. When the constructor calls that method,
    ''' the field still holds this initial True.
    ''' </summary>
    Public ConsolidationPersonRemain As Boolean = True
    Public InvoiceSerial As Integer

    ''' <summary>
    ''' Lightweight constructor that fills only GoodDetailRemainList, using last-fee pricing. Every
    ''' other list stays Nothing, so members that read those lists fail on this instance. The
    ''' endDate parameter hides the field, which keeps its sentinel.
    ''' </summary>
    Public Sub New(endDate As String, yearId As Integer, projectId As Integer)
        newYearInfo = New FiscalYearInfoViewModel
        OldYearId = AppVar.YearId
        OldEndYearDate = AppVar.EndYearDate
        GoodDetailRemainList = ConvertGoodDetailRemainList(GetGoodRemainByDate_LastFee(endDate, yearId, projectId))

    End Sub

    ''' <summary>
    ''' Order matters here. The year lookups read AppVar before anything else. The goods and profit
    ''' lists must exist before StockRemainAmount and CalculateBenefit. The account list must be
    ''' consolidated before Validation sums it.
    ''' </summary>
    Public Sub New(kindOfClose As Integer, kindOfBenefit As Integer, endDate As String, yearId As Integer, projectId As Integer)
        ' The Integer arguments go straight into the enum-typed ReadOnly fields. A benefit kind
        ' outside 0 to 2 matches no Case below and leaves GoodDetailRemainList and BenefitReport
        ' as Nothing.
        benefitKind = kindOfBenefit
        CloseKind = kindOfClose
        Me.endDate = endDate
        ' Highest Id in FinancialYear, or 0 if the lookup fails.
        lastYearId = GetLastFiscalId()
        OldYearId = AppVar.YearId
        OldEndYearDate = AppVar.EndYearDate
        ' Details of the year currently loaded in AppVar, or Nothing when that id is not found or
        ' the query fails.
        newYearInfo = GetFiscalYearById(AppVar.YearId)
        ' Each branch loads goods remains and the profit report from the same pricing method. For
        ' example, Avg pairs GetGoodRemainByDate_AVG with GetBenefit_AVG.
        Select Case Me.benefitKind
            Case 0
                GoodDetailRemainList = ConvertGoodDetailRemainList(GetGoodRemainByDate_LastFee(endDate, yearId, projectId))
                BenefitReport = ConvertBenefitReport(GetBenefit_LastFee(endDate, yearId, projectId))
            Case 1
                GoodDetailRemainList = ConvertGoodDetailRemainList(GetGoodRemainByDate_AVG(endDate, yearId, projectId))
                BenefitReport = ConvertBenefitReport(GetBenefit_AVG(endDate, yearId, projectId))
            Case 2
                GoodDetailRemainList = ConvertGoodDetailRemainList(GetGoodRemainByDate_Fifo(endDate, yearId, projectId))
                BenefitReport = ConvertBenefitReport(GetBenefit_Fifo(endDate, yearId, projectId))
        End Select

        ' Inventory quantities are loaded for every benefit kind, since they carry no fee.
        GoodDetailInventoryRemainList = ConvertGoodDetailInventoryRemainList(GetGoodInventoryRemainByDate(endDate, yearId, projectId))

        AccountRemainList = ConvertAccountRemainList(GetAccountRemain(endDate, yearId, projectId))
        ' Runs straight after loading, so GetFinalListForOpeningDoc and Validation both see the
        ' merged rows.
        ConsolidationPayReceivePersonRemain()

        ' Check balances up to endDate for the project, loaded whatever the CloseKind.
        ChecksRemain = ConvertAccountRemainList(GetChecksRemain(endDate, projectId))

        ' The unpassed items are fetched only when documents are deleted. Otherwise empty lists
        ' keep the three NotPass properties at 0 instead of failing on Nothing.
        If Me.CloseKind = CloseKindEnum.DeleteDoc Then
            CheckInList = ConvertCheckInList(GetCheckInNotPass(endDate, projectId))
            GhestInList = ConvertGhestInList(GetGhestInNotPass(endDate, projectId))
            CheckOutList = ConvertCheckOutList(GetCheckOutNotPass(endDate, projectId))
        Else
            CheckInList = New List(Of CheckIn)
            GhestInList = New List(Of GhestIn)
            CheckOutList = New List(Of CheckOut)
        End If

        PartnerBenefitList = New List(Of AccountRemain)
        ' FirstOrDefault returns Nothing when no report row has rowNo 12, and reading amountOut on
        ' that throws. The profit report must therefore contain that row.
        StockRemainAmount = BenefitReport.FirstOrDefault(Function(x) x.rowNo = 12).amountOut

        ' BenefitAmount is ready after this. Validation runs last so its checks see the final
        ' lists.
        CalculateBenefit()

        Validation()

    End Sub

    ''' <summary>
    ''' Sum of amountIn over the unpassed incoming checks; 0 for an empty list.
    ''' </summary>
    Public ReadOnly Property checkInRemain_NotPass As Decimal
        Get
            Return CheckInList.Sum(Function(x) x.amountIn)
        End Get
    End Property
    ''' <summary>
    ''' Negated, so outgoing checks of 300 and 200 give -500. GetFinalListForOpeningDoc subtracts
    ''' this value from the account remain, and GetRemain adds it back.
    ''' </summary>
    Public ReadOnly Property checkOutRemain_NotPass As Decimal
        Get
            Return CheckOutList.Sum(Function(x) x.amountOut) * -1
        End Get
    End Property
    Public ReadOnly Property ghestInRemain_NotPass As Decimal
        Get
            Return GhestInList.Sum(Function(x) x.amountIn)
        End Get
    End Property
    ''' <summary>
    ''' Total of the opening-document rows. In DeleteDoc mode the unpassed amounts were subtracted
    ''' from the three accounts, so they are added back here. Example: an incoming-check account of
    ''' 1000 with unpassed checks of 700 leaves a row of 300, and the result gets 700 back, 1000 in
    ''' all.
    ''' </summary>
    Public ReadOnly Property GetRemain() As Decimal
        Get
            Dim result = GetFinalListForOpeningDoc().Sum(Function(x) x.remain)
            If Me.CloseKind = CloseKindEnum.DeleteDoc Then
                result = result + checkInRemain_NotPass + checkOutRemain_NotPass + ghestInRemain_NotPass
            End If
            Return result
        End Get
    End Property

    ''' <summary>
    ''' Builds the rows for the next year's opening document from the fields the constructor filled.
    ''' It must run after construction and after any change to PartnerBenefitList. Accounts marked
    ''' IsMoeinAccountTemp are excluded in both modes, and a stock-remain row with StockRemainAmount
    ''' is always appended last, even when it is 0.
    ''' </summary>
    Public Function GetFinalListForOpeningDoc() As List(Of AccountRemain)
        Dim finalList As New List(Of AccountRemain)
        If Me.CloseKind = CloseKindEnum.DeleteDoc Then
            ' In DeleteDoc mode the incoming-check, outgoing-check and instalment accounts are
            ' dropped here. They are re-added below with their unpassed part removed.
            finalList = AccountRemainList.Where(Function(x) x.IsMoeinAccountTemp = False And x.accountId <> AppVar.CheckInMoeinCode And x.accountId <> AppVar.CheckOutMoeinCode And x.accountId <> AppVar.GhestInMoeinCode).ToList()
            Dim totalCheckInRemain As Decimal = 0
            ' Each of the three totals stays 0 when its account has no row in AccountRemainList.
            If AccountRemainList.FirstOrDefault(Function(x) x.accountId = AppVar.CheckInMoeinCode) IsNot Nothing Then
                totalCheckInRemain = AccountRemainList.FirstOrDefault(Function(x) x.accountId = AppVar.CheckInMoeinCode).remain
            End If
            Dim totalCheckOutRemain As Decimal = 0
            If AccountRemainList.FirstOrDefault(Function(x) x.accountId = AppVar.CheckOutMoeinCode) IsNot Nothing Then
                totalCheckOutRemain = AccountRemainList.FirstOrDefault(Function(x) x.accountId = AppVar.CheckOutMoeinCode).remain
            End If
            Dim totalGhestInRemain As Decimal = 0
            If AccountRemainList.FirstOrDefault(Function(x) x.accountId = AppVar.GhestInMoeinCode) IsNot Nothing Then
                totalGhestInRemain = AccountRemainList.FirstOrDefault(Function(x) x.accountId = AppVar.GhestInMoeinCode).remain
            End If
            ' A row is added only for a nonzero difference. An account remain of 1000 with 700
            ' unpassed gives a row of 300; a remain of exactly 700 gives no row.
            If totalCheckInRemain - checkInRemain_NotPass <> 0 Then
                finalList.Add(New AccountRemain With {.remain = totalCheckInRemain - checkInRemain_NotPass, .accountSysCode = AppVar.CheckInAccoutCode, .accountId = AppVar.CheckInMoeinCode, .accountSysCodeUp = 0, .Cur1Amount = 0, .Cur2Amount = 0, .Cur3Amount = 0, .IsMoeinAccountTemp = False, .lastDate = ""})
            End If
            ' checkOutRemain_NotPass is already negative, so a remain of -500 with 500 in unpassed
            ' checks gives -500 - (-500) = 0 and no row.
            If totalCheckOutRemain - checkOutRemain_NotPass <> 0 Then
                finalList.Add(New AccountRemain With {.remain = totalCheckOutRemain - checkOutRemain_NotPass, .accountSysCode = AppVar.CheckOutAccoutCode, .accountId = AppVar.CheckOutMoeinCode, .accountSysCodeUp = 0, .Cur1Amount = 0, .Cur2Amount = 0, .Cur3Amount = 0, .IsMoeinAccountTemp = False, .lastDate = ""})
            End If
            If totalGhestInRemain - ghestInRemain_NotPass <> 0 Then
                finalList.Add(New AccountRemain With {.remain = totalGhestInRemain - ghestInRemain_NotPass, .accountSysCode = AppVar.GhestInAccoutCode, .accountId = AppVar.GhestInMoeinCode, .accountSysCodeUp = 0, .Cur1Amount = 0, .Cur2Amount = 0, .Cur3Amount = 0, .IsMoeinAccountTemp = False, .lastDate = ""})
            End If
        Else
            ' Without deletion, every non-temporary account is carried whole, including the check
            ' and instalment accounts.
            finalList = AccountRemainList.Where(Function(x) x.IsMoeinAccountTemp = False).ToList()
        End If
        ' Partner rows are appended unchanged, after the account rows and before the stock-remain
        ' row.
        If PartnerBenefitList.Any() Then
            finalList.AddRange(PartnerBenefitList)
        End If
        'Add StockRemain 
        finalList.Add(New AccountRemain With {.remain = StockRemainAmount, .accountSysCode = AppVar.RemainStockAccountCode75, .accountId = AppVar.RemainStockMoeinCode75, .accountSysCodeUp = 0, .Cur1Amount = 0, .Cur2Amount = 0, .Cur3Amount = 0, .IsMoeinAccountTemp = False, .lastDate = ""})

        Return finalList
    End Function

    ''' <summary>
    ''' Sums both columns over every report row and stores out minus in. Rows (in 100, out 250) and
    ''' (in 50, out 0) give 250 - 150 = 100. BenefitReport must not be Nothing.
    ''' </summary>
    Public Sub CalculateBenefit()
        If BenefitReport.Any() Then
            Dim totalIn As Decimal = 0
            Dim TotalOut As Decimal = 0
            For Each item In BenefitReport
                totalIn = totalIn + item.amountIn
                TotalOut = TotalOut + item.amountOut

            Next
            BenefitAmount = TotalOut - totalIn
        End If
    End Sub

    ''' <summary>
    ''' Replaces ErrorList rather than appending, so repeated calls do not pile up messages. Only
    ''' goods remains and the account total are checked.
    ''' </summary>
    Public Sub Validation()
        ErrorList = New List(Of String)
        Dim ErrorList1 = GoodDetailRemainList.Where(Function(x) x.remain < 0).ToList
        If ErrorList1.Any Then
            ErrorList.Add(My.Resources.FinancialYear_GoodRemainCanNotMinesError)
        End If
        ' Consolidation only regroups rows and keeps this total unchanged. Any nonzero sum, even
        ' 0.01 or -0.01, adds the message.
        If AccountRemainList.Sum(Function(x) x.remain) <> 0 Then
            ErrorList.Add(My.Resources.FinancialYear_AccountRemainIsNotError)
        End If
    End Sub

    ''' <summary>
    ''' Date of the opening document. With deletion it is the end date, or AppVar.TodayDate when the
    ''' end date is still the sentinel. Without deletion it is the current year's start date from
    ''' AppVar.
    ''' </summary>
    Public ReadOnly Property OpeningDate() As String
        Get
            If Me.CloseKind = CloseKindEnum.DeleteDoc Then
                If Me.endDate = "9999/99/99" Then
                    Return AppVar.TodayDate
                Else
                    Return Me.endDate
                End If
            Else
                Return AppVar.StartYearDate
            End If
        End Get
    End Property

    ''' <summary>
    ''' Maps one model per row. dt must not be Nothing, since Rows is read first. GoodSysCode and
    ''' Fee are read without NullFilter, so every row must hold a value for them; the three goods
    ''' queries below give Fee 0 through ISNULL.
    ''' </summary>
    Public Function ConvertGoodDetailRemainList(dt As DataTable) As List(Of GoodDetailRemain)
        Dim result As New List(Of GoodDetailRemain)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                Dim model As New GoodDetailRemain
                model.goodSysCode = dr("GoodSysCode")
                model.remain = DataTools.NullFilter(dr("Remain"), 0)
                model.color = DataTools.NullFilter(dr("Color"), 0)
                model.size = DataTools.NullFilter(dr("Size"), 0)
                model.dateExpire = DataTools.NullFilter(dr("DateExpire"), "")
                model.serialNo = DataTools.NullFilter(dr("SerialNo"), "")
                model.wareHouse = DataTools.NullFilter(dr("WareHouse"), 0)
                model.fee = dr("Fee")

                result.Add(model)
            Next
        End If

        Return result
    End Function
    ''' <summary>
    ''' Same mapping as ConvertGoodDetailRemainList without the fee, matching the columns that
    ''' GetGoodInventoryRemainByDate returns.
    ''' </summary>
    Public Function ConvertGoodDetailInventoryRemainList(dt As DataTable) As List(Of GoodDetailInventoryRemain)
        Dim result As New List(Of GoodDetailInventoryRemain)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                Dim model As New GoodDetailInventoryRemain
                model.goodSysCode = dr("GoodSysCode")
                model.remain = DataTools.NullFilter(dr("Remain"), 0)
                model.color = DataTools.NullFilter(dr("Color"), 0)
                model.size = DataTools.NullFilter(dr("Size"), 0)
                model.dateExpire = DataTools.NullFilter(dr("DateExpire"), "")
                model.serialNo = DataTools.NullFilter(dr("SerialNo"), "")
                model.wareHouse = DataTools.NullFilter(dr("WareHouse"), 0)

                result.Add(model)
            Next
        End If

        Return result
    End Function
    ''' <summary>
    ''' Every column is read directly, so the profit functions must return all four columns with a
    ''' value in each row.
    ''' </summary>
    Public Function ConvertBenefitReport(dt As DataTable) As List(Of BenefitModel)
        Dim result As New List(Of BenefitModel)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                Dim model As New BenefitModel
                model.rowNo = dr("RowNo")
                model.title = dr("Title")
                model.amountIn = dr("AmountIn")
                model.amountOut = dr("AmountOut")
                result.Add(model)
            Next
        End If
        Return result
    End Function
    ''' <summary>
    ''' AccountSysCode0 is stored as accountSysCodeUp. Its value 1 selects the rows that
    ''' ConsolidationPayReceivePersonRemain merges. AccountId, IsMoeinAccountTemp and LastDate are
    ''' read without NullFilter.
    ''' </summary>
    Public Function ConvertAccountRemainList(dt As DataTable) As List(Of AccountRemain)
        Dim result As New List(Of AccountRemain)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                Dim model As New AccountRemain
                model.accountSysCode = dr("AccountSysCode")
                model.remain = DataTools.NullFilter(dr("Remain"), 0)
                model.Cur1Amount = DataTools.NullFilter(dr("Cur1Amount"), 0)
                model.Cur2Amount = DataTools.NullFilter(dr("Cur2Amount"), 0)
                model.Cur3Amount = DataTools.NullFilter(dr("Cur3Amount"), 0)
                model.accountId = dr("AccountId")
                model.IsMoeinAccountTemp = dr("IsMoeinAccountTemp")
                model.lastDate = dr("LastDate")
                model.accountSysCodeUp = dr("AccountSysCode0")
                result.Add(model)
            Next
        End If
        Return result
    End Function
    ''' <summary>
    ''' For each accountSysCode, merges the rows whose accountSysCodeUp is 1 and whose accountId is
    ''' the payable or receivable code into one row. A person with both balances then carries a
    ''' single net balance. Does nothing when the list is empty or the flag is False.
    ''' </summary>
    Public Sub ConsolidationPayReceivePersonRemain()
        If AccountRemainList.Any And ConsolidationPersonRemain = True Then
            Dim PartnerList As List(Of AccountRemain) = AccountRemainList.Where(Function(x) x.accountSysCodeUp = 1 And (x.accountId = AppVar.PayableAccountMoeinCode Or x.accountId = AppVar.ReceivableAccountMoeinCode)).ToList
            If PartnerList.Any Then
                For Each item In PartnerList
                    ' The originals are removed before the merged rows are added, so no amount is
                    ' counted twice.
                    AccountRemainList.Remove(item)
                Next
                ' A receivable row of 500 and a payable row of -200 for one person become one row
                ' of 300 under the receivable code. A net of 0 or less goes under the payable
                ' code. lastDate is the greatest string among the merged rows, and the currency
                ' amounts are summed the same way as remain.
                Dim finalList = PartnerList _
                    .GroupBy(Function(a) a.accountSysCode) _
                    .Select(Function(g) New AccountRemain With {.accountSysCode = g.Key,
                                                                .remain = g.Sum(Function(a) a.remain),
                                                                .Cur1Amount = g.Sum(Function(a) a.Cur1Amount),
                                                                .Cur2Amount = g.Sum(Function(a) a.Cur2Amount),
                                                                .Cur3Amount = g.Sum(Function(a) a.Cur3Amount),
                                                                .accountSysCodeUp = 1,
.lastDate = g.Max(Function(x) x.lastDate),
                                                                 .IsMoeinAccountTemp = False,
                                                                 .accountId = If(g.Sum(Function(a) a.remain) > 0, AppVar.ReceivableAccountMoeinCode, AppVar.PayableAccountMoeinCode)
                                                                 }).ToList()


                AccountRemainList.AddRange(finalList)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps unpassed incoming checks. Columns read without NullFilter must be present and hold
    ''' values in every row; these are AmmountIN, SerialNo, CheckComment, ACCNo, CheckDate,
    ''' BankName, AccountSyscode, IsTransferred, AccountId and SysCode.
    ''' </summary>
    Public Function ConvertCheckInList(dt As DataTable) As List(Of CheckIn)
        Dim result As New List(Of CheckIn)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                Dim model As New CheckIn
                model.amountIn = dr("AmmountIN")
                model.serialNo = dr("SerialNo")
                model.checkComment = dr("CheckComment")
                model.accNo = dr("ACCNo")
                model.checkDate = dr("CheckDate")
                model.bankName = dr("BankName")
                model.bankAccountCode = DataTools.NullFilter(dr("BankAccountCode"), Nothing)
                model.belongTo = DataTools.NullFilter(dr("Belongto"), Nothing)
                model.accountSysCode = dr("AccountSyscode")
                model.cur1Amount = DataTools.NullFilter(dr("Cur1Amount"), 0)
                model.cur2Amount = DataTools.NullFilter(dr("Cur2Amount"), 0)
                model.cur3Amount = DataTools.NullFilter(dr("Cur3Amount"), 0)
                model.beHesabDate = DataTools.NullFilter(dr("BeHesabDate"), "")
                model.smsSent = DataTools.NullFilter(dr("SMSsent"), False)
                model.isReject = DataTools.NullFilter(dr("IsReject"), False)
                model.checkMiladiDate = DataTools.NullFilter(dr("CheckMiladiDate"), Nothing)
                model.beHesabMiladiDate = DataTools.NullFilter(dr("BeHesabMiladiDate"), Nothing)
                model.sayadiCode = DataTools.NullFilter(dr("SayadiCode"), "")
                model.isTransferred = dr("IsTransferred")
                model.sayadiInquiryStatus = DataTools.NullFilter(dr("SayadiInquiryStatus"), 0)
                model.rejectDate = DataTools.NullFilter(dr("RejectDate"), "")
                model.rejectMiladiDate = DataTools.NullFilter(dr("RejectMiladiDate"), Nothing)
                model.passDate = DataTools.NullFilter(dr("PassDate"), "")
                model.passMiladiDate = DataTools.NullFilter(dr("PassMiladiDate"), Nothing)
                model.lastDocDetail = DataTools.NullFilter(dr("LastDocDetail"), 0)
                model.statusId = DataTools.NullFilter(dr("StatusID"), 0)
                model.toAccountSysCode = DataTools.NullFilter(dr("ToAccountSysCode"), 0)
                model.LastDocCode = DataTools.NullFilter(dr("LastDocCode"), 0)
                model.AccountId = dr("AccountId")
                model.behesabDocCode = DataTools.NullFilter(dr("BehesabDocCode"), 0)
                model.sysCode = dr("SysCode")
                result.Add(model)

            Next
        End If
        Return result
    End Function
    ''' <summary>
    ''' Maps unpassed instalments. Its amountIn values are what ghestInRemain_NotPass sums.
    ''' </summary>
    Public Function ConvertGhestInList(dt As DataTable) As List(Of GhestIn)
        Dim result As New List(Of GhestIn)
        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                Dim model As New GhestIn
                model.amountIn = dr("AmmountIN")
                model.serialNo = dr("SerialNo")
                model.ghestDate = dr("GhestDate")
                model.ghestComment = DataTools.NullFilter(dr("GhestComment"), "")
                model.docComment = DataTools.NullFilter(dr("DocComment"), "")
                model.belongTo = dr("Belongto")
                model.accountSysCode = dr("AccountSyscode")
                model.cur1Amount = DataTools.NullFilter(dr("Cur1Amount"), 0)
                model.cur2Amount = DataTools.NullFilter(dr("Cur2Amount"), 0)
                model.cur3Amount = DataTools.NullFilter(dr("Cur3Amount"), 0)
                model.AccountId = dr("AccountId")
                model.sysCode = dr("SysCode")
                model.passDate = DataTools.NullFilter(dr("PassDate"), "")
                model.passDateMiladi = DataTools.NullFilter(dr("PassMiladiDate"), Nothing)
                model.miladiDate = DataTools.NullFilter(dr("MiladiDate"), Nothing)
                model.benefit = DataTools.NullFilter(dr("Benefit"), 0)
                result.Add(model)
            Next
        End If
        Return result
    End Function
    ''' <summary>
    ''' Each row is mapped inside its own Try, and a row that throws is left out. The list can then
    ''' be shorter than the table, and checkOutRemain_NotPass sums only the mapped rows.
    ''' </summary>
    Public Function ConvertCheckOutList(dt As DataTable) As List(Of CheckOut)
        Dim result As New List(Of CheckOut)

        If dt.Rows.Count > 0 Then
            For Each dr As DataRow In dt.Rows
                Dim model As New CheckOut
                Try


                    model.amountOut = dr("AmmountOut")
                    model.serialNo = dr("SerialNo")
                    model.checkDate = dr("CheckDate")
                    model.checkComment = DataTools.NullFilter(dr("CheckComment"), "")
                    model.docComment = DataTools.NullFilter(dr("DocComment"), "")
                    model.bankAccount = DataTools.NullFilter(dr("BankAccount"), 0)
                    model.belongTo = dr("Belongto")
                    model.accountSysCode = dr("AccountSyscode")
                    model.cur1Amount = DataTools.NullFilter(dr("Cur1Amount"), 0)
                    model.cur2Amount = DataTools.NullFilter(dr("Cur2Amount"), 0)
                    model.cur3Amount = DataTools.NullFilter(dr("Cur3Amount"), 0)
                    model.AccountId = dr("AccountId")
                    model.sysCode = dr("SysCode")
                    result.Add(model)

                Catch ex As Exception

                End Try
            Next
        End If

        Return result
    End Function


    ''' <summary>
    ''' Returns every fiscal year row, or Nothing after showing the error. The command is disposed
    ''' either way.
    ''' </summary>
    Public Shared Function FiscalYearList() As DataTable
        Dim currentCmd As New CustomCommand("SELECT Id,Title,StartDateShamsi,StartDateMiladi,EndDateShamsi,EndDateMiladi,RegisterDate,Active FROM FinancialYear")
        Try
            Return currentCmd.Fill()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            Return Nothing
        Finally
            currentCmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Copies the year with the given id into the global AppVar year settings. When no row matches,
    ''' AppVar is left as it was. Errors show a message and are not rethrown, and currentCmd is
    ''' passed through to the new command.
    ''' </summary>
    Public Shared Sub GetFinancialYearInfo(id As Integer, Optional currentCmd As CustomCommand = Nothing)
        Dim cmd As New CustomCommand($"select Id,Title,StartDateShamsi,StartDateMiladi,EndDateShamsi,EndDateMiladi,Active From FinancialYear where Id={id}", Nothing, CommandType.Text, currentCmd)
        Try
            If cmd.Read() Then
                AppVar.YearId = cmd.Field("Id", 0)
                AppVar.YearName = cmd.Field("Title", "")
                AppVar.StartYearDate = cmd.Field("StartDateShamsi")
                AppVar.EndYearDate = cmd.Field("EndDateShamsi")
                AppVar.StartYearDateMiladi = cmd.Field("StartDateMiladi")
                AppVar.EndYearDateMiladi = cmd.Field("EndDateMiladi")
                AppVar.IsAvtiveFiscalYear = cmd.Field("Active")
            End If
        Catch ex As Exception
            MyErrorMsgBox(My.Resources.FinancialYear_ErrorWhileGettingInfo)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Writes year 1 from today's date and loads it into AppVar. If AppVar.TodayDate begins with
    ''' the four characters YYYY, the title becomes YYYY and the end date YYYY/12/29. The shamsi end
    ''' date is converted to the miladi one.
    ''' </summary>
    Public Shared Sub SetupDatesForFirstTime()
        Dim fiscalInfo As New FiscalYearInfoViewModel
        fiscalInfo.Id = 1
        Dim year = AppVar.TodayDate.Substring(0, 4)
        fiscalInfo.Title = year
        fiscalInfo.RegisterDate = DateTime.Now
        fiscalInfo.StartDateShamsi = AppVar.TodayDate
        fiscalInfo.StartDateMiladi = AppVar.TodayMiladiDate
        fiscalInfo.EndDateShamsi = $"{year}/12/29"
        fiscalInfo.EndDateMiladi = LocalSets.MYDate.ShamsiToMiladi(fiscalInfo.EndDateShamsi)
        fiscalInfo.Active = True

        ' UpdateFiscalInfo only updates, so the row with Id 1 must already exist. AppVar is
        ' reloaded only when the update did not throw.
        If UpdateFiscalInfo(fiscalInfo) Then
            GetFinancialYearInfo(fiscalInfo.Id)
        End If

    End Sub

    ''' <summary>
    ''' Returns Nothing both when no row matches and when the query fails, after a message in the
    ''' failing case.
    ''' </summary>
    Public Shared Function GetFiscalYearById(id As Integer, Optional currentCmd As CustomCommand = Nothing) As FiscalYearInfoViewModel

        Dim cmd As New CustomCommand($"select Id,Title,StartDateShamsi,StartDateMiladi,EndDateShamsi,EndDateMiladi,Active,RegisterDate From FinancialYear where Id={id}", Nothing, CommandType.Text, currentCmd)
        Try
            If cmd.Read() Then
                Dim result As New FiscalYearInfoViewModel
                result.Id = cmd.Field("Id", 0)
                result.Title = cmd.Field("Title", "")
                result.StartDateShamsi = cmd.Field("StartDateShamsi")
                result.EndDateShamsi = cmd.Field("EndDateShamsi")
                result.StartDateMiladi = cmd.Field("StartDateMiladi")
                result.EndDateMiladi = cmd.Field("EndDateMiladi")
                result.Active = cmd.Field("Active")
                result.RegisterDate = cmd.Field("RegisterDate")
                Return result
            End If
        Catch ex As Exception
            MyErrorMsgBox(My.Resources.FinancialYear_ErrorWhileGettingInfo)
            Return Nothing
        Finally
            cmd.Dispose()
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Greatest year Id, or 0 when no row is read or the query fails.
    ''' </summary>
    Public Shared Function GetLastFiscalId() As Integer
        Dim id = 0
        Dim cmd As New CustomCommand($"select Max(Id) As Id From FinancialYear", Nothing, CommandType.Text)
        Try
            If cmd.Read() Then
                id = cmd.Field("Id", 0)
            End If
            Return id
        Catch ex As Exception
            MyErrorMsgBox(My.Resources.FinancialYear_ErrorWhileGettingInfo)
            Return 0
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Updates every column except RegisterDate for fiscalInfo.Id. True means Execute did not
    ''' throw, not that a row matched.
    ''' </summary>
    Public Shared Function UpdateFiscalInfo(ByVal fiscalInfo As FiscalYearInfoViewModel) As Boolean
        Dim retVal As Boolean
        Dim cmd As New CustomCommand("Update FinancialYear set Title=@Title,StartDateShamsi=@StartDateShamsi
                                    ,StartDateMiladi=@StartDateMiladi,EndDateShamsi=@EndDateShamsi,
                                     EndDateMiladi=@EndDateMiladi,Active=@Active where Id=@Id", Nothing,
                                   CommandType.Text)
        Try
            cmd.Parameters("Id", fiscalInfo.Id, "Title", fiscalInfo.Title, "StartDateShamsi", fiscalInfo.StartDateShamsi _
                               , "StartDateMiladi", fiscalInfo.StartDateMiladi, "EndDateShamsi", fiscalInfo.EndDateShamsi,
                           "EndDateMiladi", fiscalInfo.EndDateMiladi, "Active", fiscalInfo.Active)
            cmd.Execute()
            retVal = True
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
        End Try
        Return retVal
    End Function
    ''' <summary>
    ''' Finds the earliest and latest record dates of the year across documents, invoices,
    ''' transfers, inventory and warehouse counting. A year with no records gets the ISNULL
    ''' defaults, so minDate is 0000/00/00. Returns Nothing after an error.
    ''' </summary>
    Public Shared Function GetMinAndMaxDateOfFiscalYear(id As Integer) As FiscalMinAndMaxDateViewModel
        Dim cmd As New CustomCommand("select ISNULL( Min(MinDate),'0000/00/00') as MinDate,ISNULL(MAX(MaxDate),'9999/99/99' )as MaxDate from
        (Select Min(docDate) MinDate,Max(DocDate)MaxDate from DocTbl where fk_YearID=@Id
        union all
        Select Min(InvoiceDate) MinDate,Max(InvoiceDate)MaxDate from InvoiceTbl where fk_YearID=@Id
        union all
        Select Min(TransferDate) MinDate,Max(TransferDate)MaxDate from TransferWareHoseTbl where fk_YearID=@Id
        union all
        Select Min(ShamsiDate) MinDate,Max(ShamsiDate)MaxDate from InventoryTBL where fk_YearID=@Id
        union all
        Select Min(ShamsiDate) MinDate,Max(ShamsiDate)MaxDate from WarehouseCounting where fk_YearID=@Id)T", Nothing,
                             CommandType.Text)
        Try
            cmd.Parameters("Id", id)
            If cmd.Read Then
                Dim result As New FiscalMinAndMaxDateViewModel
                result.minDate = cmd.Field("MinDate", "")
                result.maxDate = cmd.Field("MaxDate", "")
                Return result
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Accepts a year's range only if it covers every record already stored in that year. Dates are
    ''' compared as text, which orders zero-padded year/month/day strings correctly. A range ending
    ''' before the latest record, or starting after the earliest, fails with a message. A year with
    ''' no records passes, and a failed lookup fails.
    ''' </summary>
    Public Shared Function IsValidDate(fiscal As FiscalYearInfoViewModel) As Boolean
        Dim minAmdMax As FiscalMinAndMaxDateViewModel = GetMinAndMaxDateOfFiscalYear(fiscal.Id)
        If minAmdMax Is Nothing Then
            Return False
        End If
        If minAmdMax.minDate = "0000/00/00" Then
            Return True
        End If
        If fiscal.EndDateShamsi < minAmdMax.maxDate Or fiscal.StartDateShamsi > minAmdMax.minDate Then
            MyErrorMsgBox(My.Resources.FinancialYear_NotValidStartAndEndDate)
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Profit report from the lowest possible date string, 0000/00/00, up to endDate. Errors are
    ''' shown and then rethrown, so the constructor stops. The AVG and Fifo versions differ only in
    ''' the SQL function called.
    ''' </summary>
    Public Shared Function GetBenefit_LastFee(endDate As String, yearId As Integer, projectId As Integer) As DataTable
        Dim amount As Decimal = 0
        Dim cmd As New CustomCommand($"Select RowNo,Title,AmountIn,AmountOut from FunTarazSoodKol('0000/00/00',@EndDate,{projectId},{yearId})", Nothing, CommandType.Text)
        Try
            cmd.Parameters("EndDate", endDate)
            cmd.Execute()
            Return cmd.Fill()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            Throw
        Finally
            cmd.Dispose()
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Average-fee version of GetBenefit_LastFee, with the same columns and error handling.
    ''' </summary>
    Public Shared Function GetBenefit_AVG(endDate As String, yearId As Integer, projectId As Integer) As DataTable
        Dim amount As Decimal = 0
        Dim cmd As New CustomCommand($"Select RowNo,Title,AmountIn,AmountOut from FunTarazSoodKol_AVG('0000/00/00',@EndDate,{projectId},{yearId})", Nothing, CommandType.Text)
        Try
            cmd.Parameters("EndDate", endDate)
            cmd.Execute()
            Return cmd.Fill()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            Throw
        Finally
            cmd.Dispose()
        End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Sets the year id on every document, invoice, warehouse counting, inventory and transfer row
    ''' dated from startDate to endDate. BETWEEN includes both ends. currentCmd is passed through to
    ''' the new command, and errors are rethrown.
    ''' </summary>
    Public Shared Function UpdateFiscalYearIdInDocAndInvoice(startDate As String, endDate As String, yearId As Integer, currentCmd As CustomCommand) As Boolean
        Dim cmd As New CustomCommand("
        update DocTbl set Fk_YearId = @yearId where DocDate between @startDate and @endDate
        update InvoiceTbl set Fk_YearId = @yearId where InvoiceDate between @startDate and @endDate
        update WarehouseCounting set Fk_YearId = @yearId where ShamsiDate between @startDate and @endDate
        update InventoryTBL set Fk_YearId = @yearId where ShamsiDate between @startDate and @endDate
        update TransferWareHoseTbl set Fk_YearId = @yearId where TransferDate between @startDate and @endDate", Nothing, CommandType.Text, currentCmd)
        Try
            cmd.Parameters("@yearId", yearId, "startDate", startDate, "endDate", endDate)
            cmd.Execute()

        Catch ex As Exception
            Throw ex
        End Try
        Return False
    End Function
    ''' <summary>
    ''' FIFO version of GetBenefit_LastFee, with the same columns and error handling.
    ''' </summary>
    Public Shared Function GetBenefit_Fifo(endDate As String, yearId As Integer, projectId As Integer) As DataTable
        Dim amount As Decimal = 0
        Dim cmd As New CustomCommand($"Select RowNo,Title,AmountIn,AmountOut from FunTarazSoodKol_Fifo('0000/00/00',@EndDate,{projectId},{yearId})", Nothing, CommandType.Text)
        Try
            cmd.Parameters("EndDate", endDate)
            cmd.Execute()
            Return cmd.Fill()
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
            Throw
        Finally
            cmd.Dispose()
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Goods detail remains with each good's last fee. The LEFT JOIN keeps goods that have no fee
    ''' row, and ISNULL gives them a fee of 0.
    ''' </summary>
    Public Shared Function GetGoodRemainByDate_LastFee(ByVal endDate As String, ByVal yearId As Integer, ByVal projectId As Integer) As DataTable
        Dim amount As Decimal = 0
        Dim cmd As New CustomCommand("SELECT FunGoodDetailRemainByDate_1.GoodSysCode, FunGoodDetailRemainByDate_1.Remain, FunGoodDetailRemainByDate_1.Color, FunGoodDetailRemainByDate_1.Size, FunGoodDetailRemainByDate_1.SerialNo, 
                  FunGoodDetailRemainByDate_1.WareHouse, FunGoodDetailRemainByDate_1.DateExpire,ISNULL( FunGoodLastFeeByDate_1.LastFee,0) as Fee
FROM     dbo.FunGoodDetailRemainByDate(@EndDate,@YearId,@ProjectId) AS FunGoodDetailRemainByDate_1 LEFT OUTER JOIN
                  dbo.FunGoodLastFeeByDate(@EndDate,@YearId,@ProjectId) AS FunGoodLastFeeByDate_1 ON FunGoodDetailRemainByDate_1.GoodSysCode = FunGoodLastFeeByDate_1.GoodSysCode", Nothing, CommandType.Text)
        Try
            cmd.Parameters("EndDate", endDate, "YearId", yearId, "ProjectId", projectId)
            cmd.Execute()
            Return cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Same as GetGoodRemainByDate_LastFee, but each good is priced with its average fee.
    ''' </summary>
    Public Shared Function GetGoodRemainByDate_AVG(ByVal endDate As String, ByVal yearId As Integer, ByVal projectId As Integer) As DataTable
        Dim amount As Decimal = 0
        Dim cmd As New CustomCommand("SELECT FunGoodDetailRemainByDate_1.GoodSysCode, FunGoodDetailRemainByDate_1.Remain, FunGoodDetailRemainByDate_1.Color, FunGoodDetailRemainByDate_1.Size, FunGoodDetailRemainByDate_1.SerialNo, 
                  FunGoodDetailRemainByDate_1.WareHouse, FunGoodDetailRemainByDate_1.DateExpire,ISNULL( FunGoodAvgFeeByDate_1.AvgFee,0) as Fee
FROM     dbo.FunGoodDetailRemainByDate(@EndDate,@YearId,@ProjectId) AS FunGoodDetailRemainByDate_1 LEFT OUTER JOIN
                  dbo.FunGoodAvgFeeByDate(@EndDate,@YearId,@ProjectId) AS FunGoodAvgFeeByDate_1 ON FunGoodDetailRemainByDate_1.GoodSysCode = FunGoodAvgFeeByDate_1.GoodSysCode", Nothing, CommandType.Text)
        Try
            cmd.Parameters("EndDate", endDate, "YearId", yearId, "ProjectId", projectId)
            cmd.Execute()
            Return cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' The FIFO fee is computed once per good from that good's total remain. The RIGHT JOIN then
    ''' spreads it over every detail row of the good, so all of its colors, sizes and warehouses
    ''' share one fee. Detail rows with no computed fee get 0.
    ''' </summary>
    Public Shared Function GetGoodRemainByDate_Fifo(ByVal endDate As String, ByVal yearId As Integer, ByVal projectId As Integer) As DataTable
        Dim amount As Decimal = 0
        Dim cmd As New CustomCommand("SELECT FunGoodDetailRemainByDate_1.GoodSysCode, ISNULL(T.Fee,0) AS Fee, FunGoodDetailRemainByDate_1.Remain, FunGoodDetailRemainByDate_1.Color, FunGoodDetailRemainByDate_1.Size, FunGoodDetailRemainByDate_1.SerialNo, FunGoodDetailRemainByDate_1.WareHouse, 
                  FunGoodDetailRemainByDate_1.DateExpire
FROM     (SELECT GoodSysCode, dbo.FunFIFOFeeByDate(GoodSysCode, Remain, @EndDate, 0, @YearId, @ProjectId) AS Fee
                  FROM      dbo.FunGoodRemainByDate(@EndDate, @YearId, @ProjectId) AS FunGoodRemainByDate_1) AS T RIGHT OUTER JOIN
                  dbo.FunGoodDetailRemainByDate(@EndDate, @YearId, @ProjectId) AS FunGoodDetailRemainByDate_1 ON T.GoodSysCode = FunGoodDetailRemainByDate_1.GoodSysCode", Nothing, CommandType.Text)
        Try
            cmd.Parameters("EndDate", endDate, "YearId", yearId, "ProjectId", projectId)
            cmd.Execute()
            Return cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Sums NetQuantity per good and detail key over non-temporary inventory rows of the year. It
    ''' takes rows linked to invoices or transfers dated up to EndDate, plus unlinked rows dated up
    ''' to EndDate. UNION ALL keeps identical rows, so each movement is counted.
    ''' </summary>
    Public Shared Function GetGoodInventoryRemainByDate(ByVal endDate As String, ByVal yearId As Integer, ByVal projectId As Integer) As DataTable
        Dim amount As Decimal = 0
        Dim cmd As New CustomCommand("SELECT GoodSysCode, SUM(NetQuantity) AS Remain, Color, Size, SerialNo, WareHouse, DateExpire

 from (  Select  GoodSysCode, NetQuantity, Color, Size, SerialNo, WareHouse, DateExpire    FROM      dbo.VW_CompleteInventory
         WHERE IsTemp = 0 and fk_YearId = @YearId AND Fk_InvoiceSerial in (select InvoiceSerialNo from dbo.InvoiceTbl where InvoiceDate<=@EndDate)

				  union all
				  Select  GoodSysCode, NetQuantity, Color, Size, SerialNo, WareHouse, DateExpire    FROM      dbo.VW_CompleteInventory
                  WHERE IsTemp = 0 and fk_YearId = @YearId AND Fk_InvoiceSerial in (select Fk_TransferSerial from dbo.TransferWareHoseTbl where TransferDate <=@EndDate)

				  union all
	              Select  GoodSysCode, NetQuantity, Color, Size, SerialNo, WareHouse, DateExpire    FROM      dbo.VW_CompleteInventory
                  WHERE IsTemp = 0 and fk_YearId = @YearId AND ShamsiDate<=@EndDate and Fk_InvoiceSerial is null and Fk_TransferSerial is null
				  ) as t
                  GROUP BY GoodSysCode, Color, Size, SerialNo, WareHouse, DateExpire", Nothing, CommandType.Text)
        Try
            cmd.Parameters("EndDate", endDate, "YearId", yearId, "ProjectId", projectId)
            cmd.Execute()
            Return cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns the account columns that ConvertAccountRemainList reads. Errors are rethrown to the
    ''' constructor.
    ''' </summary>
    Public Shared Function GetAccountRemain(ByVal endDate As String, ByVal yearId As Integer, ByVal projectId As Integer) As DataTable
        Dim amount As Decimal = 0
        Dim cmd As New CustomCommand("CloseFiscalYear_Account_Remain", Nothing, CommandType.StoredProcedure)
        Try
            cmd.Parameters("EndDate", endDate, "YearId", yearId, "ProjectId", projectId)
            cmd.Execute()
            Return cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns the unpassed incoming checks up to endDate for the project, in the columns
    ''' ConvertCheckInList reads.
    ''' </summary>
    Public Shared Function GetCheckInNotPass(ByVal endDate As String, ByVal projectId As Integer) As DataTable
        Dim amount As Decimal = 0
        Dim cmd As New CustomCommand("CloseFiscalYear_CheckIn_UnPass", Nothing, CommandType.StoredProcedure)
        Try
            cmd.Parameters("EndDate", endDate, "ProjectId", projectId)
            cmd.Execute()
            Return cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns the unpassed instalments in the columns ConvertGhestInList reads.
    ''' </summary>
    Public Shared Function GetGhestInNotPass(ByVal endDate As String, ByVal projectId As Integer) As DataTable
        Dim amount As Decimal = 0
        Dim cmd As New CustomCommand("CloseFiscalYear_GhestIn_UnPass", Nothing, CommandType.StoredProcedure)
        Try
            cmd.Parameters("EndDate", endDate, "ProjectId", projectId)
            cmd.Execute()
            Return cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns the unpassed outgoing checks in the columns ConvertCheckOutList reads.
    ''' </summary>
    Public Shared Function GetCheckOutNotPass(ByVal endDate As String, ByVal projectId As Integer) As DataTable
        Dim amount As Decimal = 0
        Dim cmd As New CustomCommand("CloseFiscalYear_CheckOut_UnPass", Nothing, CommandType.StoredProcedure)
        Try
            cmd.Parameters("EndDate", endDate, "ProjectId", projectId)
            cmd.Execute()
            Return cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Returns check balances in the account-remain column layout, since the constructor maps them
    ''' with ConvertAccountRemainList.
    ''' </summary>
    Public Shared Function GetChecksRemain(ByVal endDate As String, ByVal projectId As Integer) As DataTable
        Dim amount As Decimal = 0
        Dim cmd As New CustomCommand("CloseFiscalYear_Checks_Remain", Nothing, CommandType.StoredProcedure)
        Try
            cmd.Parameters("EndDate", endDate, "ProjectId", projectId)
            cmd.Execute()
            Return cmd.Fill()
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Runs the close as a chain of handlers, each given this instance and one transactional
    ''' command, so every step can read the lists the constructor computed. Execute is called only
    ''' on the head, and any exception rolls back and is rethrown. The command is disposed in every
    ''' case.
    ''' </summary>
    Public Function CloseFiscalYear() As Boolean
        Dim curCmd As New CustomCommand("", Nothing, CommandType.StoredProcedure)


        Try
            Dim DeleteAllDocument As New DeleteAllDocument
            Dim CreateEndDocument As New CreateEndDocument
            Dim CreateCashDoc As New CreateCashDoc
            Dim CreateMainDoc As New CreateMainDoc
            Dim CreateCheckOutDoc As New CreateCheckOutDoc
            Dim CreateCheckInDoc As New CreateCheckInDoc
            Dim CreateGhestInDoc As New CreateGhestInDoc
            Dim CreateInvoiceFiscalYear As New CreateInvoiceFiscalYear
            Dim CreateInventoryFiscalYear As New CreateInventoryFiscalYear
            Dim FinalDocCheck As New FinalDocCheck
            Dim CreateNewFiscalYear As New CreateNewFiscalYear


            ' Chain order: DeleteAllDocument, CreateNewFiscalYear, CreateMainDoc,
            ' CreateCheckOutDoc, CreateCheckInDoc, CreateGhestInDoc, CreateInvoiceFiscalYear,
            ' CreateInventoryFiscalYear, then FinalDocCheck.
            DeleteAllDocument.SetSuccessor(CreateNewFiscalYear).SetSuccessor(CreateMainDoc).SetSuccessor(CreateCheckOutDoc).SetSuccessor(CreateCheckInDoc).SetSuccessor(CreateGhestInDoc).SetSuccessor(CreateInvoiceFiscalYear).SetSuccessor(CreateInventoryFiscalYear).SetSuccessor(FinalDocCheck)

            ' The transaction opens only after the chain is built, so an error while building it
            ' needs no rollback.
            curCmd.BeginTrans()
            DeleteAllDocument.Execute(Me, curCmd)
            curCmd.Commit()
            Return True
        Catch ex As Exception
            curCmd.RollBack("")

            Throw ex
        Finally
            curCmd.Dispose()
        End Try

    End Function

End Class
