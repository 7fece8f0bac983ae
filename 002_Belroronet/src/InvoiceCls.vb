' Holds one invoice in memory: header fields, a body table of goods rows and a cost table. It
' reads and writes them through CustomCommand calls to stored procedures and SQL text. The
' constructors load a stored invoice through GetInfo, start a blank invoice of a given type, or
' find or prepare a project's opening-remain invoice. Save validates the body (FinalCheckRows,
' ValidateRow, IsValidInvoiceBody), creates or edits the header, rewrites the body and cost rows,
' and links an inventory, all on the caller's command so one transaction spans the work. Save puts
' the old serial back when it finishes, so the caller must call Completed after committing to
' adopt the new serial and raise SaveCompleted. Totals are summed from expression columns that
' AddSomeColToInvoiceTbl adds to the body table.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.MySqlServer
Imports PelvaVel.myTools
Imports PelvaVel.LocalSets
Imports PelvaVel.MyObjects

Public Class InvoiceCls

    ''' <summary>
    ''' Chooses the policy checks in the constructors, Save, Delete and ValidateRow. Its numeric
    ''' value is also sent as the type parameter to the create, detail and invoice-number
    ''' procedures.
    ''' </summary>
    Public Type As InvoiveTypeCST
    Public InvoiceSerial As Integer
    Public CustomerName As String = ""
    Public FK_AccountSysCode As Integer
    Public Comment As String = ""
    ''' <summary>
    ''' InvoiceDate is the Shamsi date string that MYDate.ShamsiToMiladi converts in DateAndTime and
    ''' GetInfo. InvoiceMiladiDate is the Date form that CheckPolicyForAdd passes to the out-of-date
    ''' checks. Both start from the application's current day.
    ''' </summary>
    Public InvoiceDate As String = AppVar.TodayDate
    Public InvoiceMiladiDate As Date = AppVar.TodayMiladiDate
    Public UserName As String = ""
    Public FK_DocsysCode As Integer
    Public UserNo As Integer
    ''' <summary>
    ''' Together with FK_DocsysCode this decides Movaghat. CreateAmani sets it to True, and
    ''' CreateMovaghat and the opening-remain paths set it to False before saving.
    ''' </summary>
    Public Amani As Boolean
    Public InvoiceNo As Integer
    Public VisitorSyscode As Integer
    Public VisitorSyScode2 As Integer
    Public BranchTelID As Integer
    Public DriversSysCode As Integer
    Public SettlementSysCode As Integer
    Public Settlement As String
    Public DistributorSysCode As Integer
    Public Visitor2per As Double
    Public SysDate As Date
    ''' <summary>
    ''' The body table gets the computed columns of AddSomeColToInvoiceTbl after every load. The
    ''' cost table holds only the cost rows this user may see; the rest go to HiddenCost.
    ''' </summary>
    Public WithEvents InvoiceBody As DataTable
    Public WithEvents InvoiceCost As DataTable
    ''' <summary>
    ''' Cost rows withheld from InvoiceCost by the per-cost policy. CostAmount and CreateCostDetail
    ''' read both tables, so hidden rows still count in totals and are written back on save.
    ''' </summary>
    Private HiddenCost As DataTable
    Public DeliverDate As String = ""
    Public RecieveDate As String = ""
    Public PaymentDate As String = ""
    Public FollowDate As String = ""
    ''' <summary>
    ''' Holds the serial that the last Save worked with, new or existing. Completed copies it into
    ''' InvoiceSerial once the caller has committed.
    ''' </summary>
    Private NewInvoiceSerial As Integer
    ''' <summary>
    ''' Set by CreateOnlyHeader. The next Save on that invoice skips the edit policy and the
    ''' deletion of old body and cost rows, then clears the flag.
    ''' </summary>
    Private OnlyHeaderSaved As Boolean
    Public CurrencyID As Integer = 0
    ''' <summary>
    ''' Currency values sent with the header and with each body and cost row. Both rates default to
    ''' 1 when the header row has no value.
    ''' </summary>
    Public CurRateDef As Double = 1
    Public BaseRate As Double = 1
    Public CurNo As Integer = 0
    Public IsAndroidInvoice As Boolean = False
    Public AndroidVisit As DataRow = Nothing
    Public AndroidSerialNo As Integer
    Public InventorySerial As Integer = 0
    Public DistributionSerial As Integer = 0
    Public ServerInvoiceSerial As Integer = 0
    Public MovadianId As Integer = 0
    Public ServerTypeID As Integer = 1
    Public Signature As Byte()
    Public Mobile As String = ""
    Public Address As String = ""
    Public ShopToken As String = ""
    Public ZipCode As String = ""
    Public DeliverName As String = ""
    Public StatusID As InvoiveStatus = InvoiveStatus.RegisterOrder
    Public StatusPromp As String = ""
    Public ShopID As Integer = 0
    Public PostFollowCode As String = ""
    Public FK_ReturnResonID As Integer = 0
    Public Field1 As String = ""
    Public Field2 As String = ""
    Public Field3 As String = ""
    Public Field4 As String = ""
    Public Benefit As Decimal = 0
    Public ProjectID As Integer = 0
    Public ProjectName As String = ""
    Public IsFirstRemain As Boolean = False
    ''' <summary>
    ''' When False, Save neither runs FinalCheckRows nor rejects a body that still has row errors.
    ''' </summary>
    Public CheckInvoiceBody As Boolean = True
    ''' <summary>
    ''' Captured in GetInfo from the same column as FK_AccountSysCode. Save compares the two to stop
    ''' a shop invoice (non-empty ShopToken) from moving to another customer.
    ''' </summary>
    Public OldAccountSysCode As Integer = 0
    Public yearId As Integer = AppVar.YearId
    Private _VisitorInfo As PersonAccount = Nothing
    Private _Visitor2Info As PersonAccount = Nothing
    ''' <summary>
    ''' Shared by every instance. DeleteInvoice sets it to True for the whole delete and clears it
    ''' in its Finally block, together with the matching flag on DocumentCls.
    ''' </summary>
    Public Shared DontInformForInvoiceDocDelete As Boolean = False
    ''' <summary>
    ''' True only when the invoice has no linked document and is not Amani. Delete uses it to pick
    ''' the Movaghat delete policy, and UpdateInventorySerial and CheckInventoryGoodDetail skip such
    ''' invoices.
    ''' </summary>
    Public ReadOnly Property Movaghat As Boolean
        Get
            Return FK_DocsysCode = 0 And Amani = False
        End Get
    End Property
    ''' <summary>
    ''' Joins the invoice's converted date with a time of day. An unsaved invoice (serial 0) takes
    ''' the current clock time. A stored one takes the time from SysDate, so SysDate at 14:05:30
    ''' yields the invoice day at 14:05:30. DeleteInvoice compares this value against warehouse
    ''' counting.
    ''' </summary>
    Public ReadOnly Property DateAndTime As Date
        Get
            Dim InvDate As Date = MYDate.ShamsiToMiladi(Me.InvoiceDate)
            If InvoiceSerial = 0 Then
                Return New Date(InvDate.Year, InvDate.Month, InvDate.Day, Date.Now.Hour, Date.Now.Minute, Date.Now.Second, Date.Now.Kind)
            Else
                Return New Date(InvDate.Year, InvDate.Month, InvDate.Day, Me.SysDate.Hour, Me.SysDate.Minute, Me.SysDate.Second, Me.SysDate.Kind)
            End If
        End Get
    End Property
    ''' <summary>
    ''' Returns the cached table under "VisitorList" unless forceLoad is set. Otherwise it runs the
    ''' procedure with the current user's security level and replaces the cache. Both sides of the
    ''' And are evaluated, which is harmless here. Query errors are rethrown after the command is
    ''' disposed.
    ''' </summary>
    Public Shared Function VisitorsList(Optional ByVal forceLoad As Boolean = False) As DataTable
        Dim dt As DataTable = Cache.GetDataTable("VisitorList")
        If dt IsNot Nothing And forceLoad = False Then Return dt
        Dim Cmd As New CustomCommand("stplistVisitors", Nothing, CommandType.StoredProcedure)
        Cmd.Parameters("SecurityLevel", AppVar.CurrentUser.SecureLevel)
        Try
            Dim resualtTbl As DataTable = Cmd.Fill
            Cache.SetDataTable("VisitorList", resualtTbl)
            Return resualtTbl
        Catch ex As Exception
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Same cache-then-query pattern as VisitorsList, under the key "DistributorList".
    ''' </summary>
    Public Shared Function DistributorList(Optional ByVal forceLoad As Boolean = False) As DataTable
        Dim dt As DataTable = Cache.GetDataTable("DistributorList")
        If dt IsNot Nothing And forceLoad = False Then Return dt
        Dim Cmd As New CustomCommand("STPListDistributor", Nothing, CommandType.StoredProcedure)
        Cmd.Parameters("SecurityLevel", AppVar.CurrentUser.SecureLevel)

        Try
            Dim resualtTbl As DataTable = Cmd.Fill
            Cache.SetDataTable("DistributorList", resualtTbl)
            Return resualtTbl
        Catch ex As Exception
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Same cache-then-query pattern as VisitorsList, under the key "DriversList".
    ''' </summary>
    Public Shared Function DriversList(Optional ByVal forceLoad As Boolean = False) As DataTable
        Dim dt As DataTable = Cache.GetDataTable("DriversList")
        If dt IsNot Nothing And forceLoad = False Then Return dt
        Dim Cmd As New CustomCommand("STPListDrivers", Nothing, CommandType.StoredProcedure)
        Cmd.Parameters("SecurityLevel", AppVar.CurrentUser.SecureLevel)
        Try
            Dim resualtTbl As DataTable = Cmd.Fill
            Cache.SetDataTable("DriversList", resualtTbl)
            Return resualtTbl
        Catch ex As Exception
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Not cached. The table goes back through the function-name variable, and any query failure
    ''' returns Nothing instead of throwing.
    ''' </summary>
    Public Shared Function InvoiceStatus() As DataTable
        Dim CMD As New CustomCommand("Select ID,Title,Color,HexaColor,FormatString,SendSms,SendNotification from InvoiceStatusTBL", Nothing, CommandType.Text)
        Try
            InvoiceStatus = CMD.Fill
            CMD.Dispose()
        Catch ex As Exception
            Return Nothing
        Finally
            CMD.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Not cached. Returns Nothing on any failure, so callers must handle a missing table.
    ''' </summary>
    Public Shared Function ReturnResonList() As DataTable
        Dim CMD As New CustomCommand("Select ID,Title from InvoiceReturnResonTBL", Nothing, CommandType.Text)
        Try
            Return CMD.Fill
        Catch ex As Exception
            Return Nothing
        Finally
            CMD.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Cached under "SettlementList". Unlike the other lists, it sends no security level, so every
    ''' user gets the same rows.
    ''' </summary>
    Public Shared Function SettlementList(Optional ByVal forceLoad As Boolean = False) As DataTable
        Dim dt As DataTable = Cache.GetDataTable("SettlementList")
        If dt IsNot Nothing And forceLoad = False Then Return dt
        Dim Cmd As New CustomCommand("STPListTypeOfSettlement", Nothing, CommandType.StoredProcedure)
        Try
            Dim resualtTbl As DataTable = Cmd.Fill
            Cache.SetDataTable("SettlementList", resualtTbl)
            Return resualtTbl
        Catch ex As Exception
            Throw ex
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Reads the next number from the procedure's return value for the current Type. Set Type
    ''' before calling, because a different type gets its own numbering.
    ''' </summary>
    Public Function NewInvoiceNo() As Integer
        Dim Cmd As New CustomCommand("[STPGetLastInvoiceNo]", Nothing, CommandType.StoredProcedure)
        Cmd.Parameters("type", Type)
        Cmd.Parameter("NewNo", 0, ParameterDirection.ReturnValue)
        Cmd.Execute()
        Dim RV As Integer = Cmd.Parameter("NewNo")
        Cmd.Dispose()
        Return RV
    End Function
    Public Function IsInvoiceValidate(Optional ByVal Silent As Boolean = False) As Boolean
        Try
            Return 1 = 1
        Catch ex As Exception
            If Silent = False Then MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Function
    ''' <summary>
    ''' Walks a snapshot from Select(), so deleting rows cannot upset the enumeration. A row is
    ''' dropped when GoodSysCode is DBNull or 0. The null test comes first because comparing DBNull
    ''' to 0 would fail. AcceptChanges then removes the deleted rows for good, so later loops over
    ''' Rows never meet a Deleted row.
    ''' </summary>
    Public Sub RemoveNullValues()
        Dim R As DataRow
        For Each R In InvoiceBody.Select()
            If R("GoodSysCode") Is DBNull.Value Then
                R.Delete()
            ElseIf R("GoodSysCode") = 0 Then
                R.Delete()
            End If
        Next
        InvoiceBody.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Sums quantity in base units: each row adds Quantity times UnitRate, with nulls read as 0.
    ''' For example, 3 boxes at UnitRate 12 plus 5 single items give 41.
    ''' </summary>
    Public Function TotalItems() As Double
        Dim RV As Double = 0
        Dim i As Integer
        For i = 0 To InvoiceBody.Rows.Count - 1
            RV += NullFilter(InvoiceBody.Rows(i)("Quantity"), 0) * NullFilter(InvoiceBody.Rows(i)("UnitRate"), 0)
        Next
        Return RV
    End Function
    ''' <summary>
    ''' Each row adds Weight × Quantity × UnitRate, summed as Decimal and rounded to three places.
    ''' Weight 0.25 with 3 boxes of 12 adds 9.
    ''' </summary>
    Public Function TotalWeight() As Double
        Dim RV As Decimal = 0
        Dim i As Integer
        For i = 0 To InvoiceBody.Rows.Count - 1
            RV += NullFilter(InvoiceBody.Rows(i)("Weight"), 0) * NullFilter(InvoiceBody.Rows(i)("Quantity"), 0) * NullFilter(InvoiceBody.Rows(i)("UnitRate"), 0)
        Next
        Return Math.Round(RV, 3)
    End Function
#Region "New Invoice"
    ''' <summary>
    ''' Loads a stored invoice by serial and document row. GetInfo throws CustomException when no
    ''' row comes back. The view policy is checked after loading because Type is only known once the
    ''' header has been read.
    ''' </summary>
    Public Sub New(ByVal SysCodeVar As Integer, ByVal DocSysCode As Integer)
        InvoiceSerial = SysCodeVar
        FK_DocsysCode = DocSysCode
        Call GetInfo()
        Select Case Me.Type
            Case InvoiveTypeCST.Sell2
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Sell)
            Case InvoiveTypeCST.Buy
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Buy)
            Case InvoiveTypeCST.FromBuy
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromBuy)
            Case InvoiveTypeCST.FromSell
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromSell)
            Case InvoiveTypeCST.TransferOut
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferOut)
            Case InvoiveTypeCST.TransferIn
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferIn)

        End Select
    End Sub
    ''' <summary>
    ''' Looks for this project's opening-remain invoice in the current year. If one exists it is
    ''' loaded. Otherwise the object stays at serial 0, is marked IsFirstRemain with the project
    ''' set, and gets an empty body and cost table. currentCmd is passed to every query so the work
    ''' can run inside the caller's transaction.
    ''' </summary>
    Public Sub New(ByVal ProjectID As Integer, ByVal projectName As String, ByVal isFirstRemain As Boolean, Optional ByVal currentCmd As CustomCommand = Nothing)
        InvoiceSerial = GetFirstRemainInvoiceID(ProjectID, currentCmd)
        If InvoiceSerial > 0 Then
            Call GetInfo(currentCmd)
        Else
            Me.ProjectID = ProjectID
            Me.IsFirstRemain = True
            Me.ProjectName = projectName
            GetInvoiceBody(currentCmd)
            GetInvoiceCost(currentCmd)
        End If

    End Sub

    ''' <summary>
    ''' ISNULL maps a missing project to 0, so projectId 0 finds opening-remain invoices that have
    ''' no project. Returns 0 both when nothing matches and when the query fails.
    ''' </summary>
    Public Function GetFirstRemainInvoiceID(ByVal projectId As Integer, Optional ByVal currentCmd As CustomCommand = Nothing) As Integer
        Dim cmd As New CustomCommand($"select top(1) InvoiceSerialNo from InvoiceTbl where ISNULL(Fk_ProjectID,0)={projectId} and IsFirstRemain= 1 and Fk_YearId={AppVar.YearId} ", Nothing, CommandType.Text, currentCmd)
        Try
            If cmd.Read = False Then
                cmd.Dispose()
                Return 0
            End If
            Return cmd.Field("InvoiceSerialNo", 0)
        Catch ex As Exception
            Return 0
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Type defaults to Nothing, which is 0 for the enum and is sent that way. On failure the error
    ''' is shown and the function returns Nothing.
    ''' </summary>
    Public Shared Function InvoiceListByInvoiceNo(ByVal InvoiceNo As Integer, Optional ByVal Type As InvoiveTypeCST = Nothing) As DataTable
        Dim Cmd As New CustomCommand("[STPGetInvoiceByInvoiceNo]", Nothing, CommandType.StoredProcedure)
        Cmd.Parameters("@InvoiceNo", InvoiceNo, "@InvoiceType", Type)
        Try
            Dim RV As DataTable = Cmd.Fill
            Cmd.Dispose()
            Return RV
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Starts a blank invoice: checks the view policy for the type, then loads the empty body and
    ''' cost tables for serial 0. The inventory and distribution lookups run with serial 0 as well.
    ''' </summary>
    Public Sub New(ByVal InvoiceType As InvoiveTypeCST)
        Select Case InvoiceType
            Case InvoiveTypeCST.Sell2
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Sell)
            Case InvoiveTypeCST.Buy
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Buy)
            Case InvoiveTypeCST.FromBuy
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromBuy)
            Case InvoiveTypeCST.FromSell
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromSell)
            Case InvoiveTypeCST.TransferOut
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferOut)
            Case InvoiveTypeCST.TransferIn
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferIn)
        End Select
        Me.Type = InvoiceType
        Call GetInvoiceBody()
        Call GetInvoiceCost()
        Call GetInventorySerial()
        Call GetDistributionSerial()
    End Sub

    Private Sub GetInvoiceCost(Optional ByVal currentCmd As CustomCommand = Nothing)
        Dim cmd As CustomCommand = New CustomCommand("STPListInvoiceCostDetail", Nothing, CommandType.StoredProcedure, currentCmd)
        cmd.Parameters("InvoiceSerial", Me.InvoiceSerial)
        Dim tmpDT As DataTable = cmd.Fill()
        Me.InvoiceCost = tmpDT
        ' Clone copies only the schema, so HiddenCost is rebuilt empty with the same columns on
        ' every load, and ImportRow can copy withheld rows into it.
        HiddenCost = tmpDT.Clone
        If tmpDT.Rows.Count <> 0 Then
            For i As Integer = 0 To InvoiceCost.Rows.Count - 1
                ' The permission for each cost type is the base policy value plus that cost's
                ' syscode. Rows the user may not see are dropped before AcceptChanges, so they are
                ' missing from the cost grid; HiddenCost keeps them, so they still count in
                ' CostAmount and are saved back.
                If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_BenefitAndCost + InvoiceCost.Rows(i)("syscode"), True) = False Then
                    HiddenCost.ImportRow(InvoiceCost.Rows(i))
                    InvoiceCost.Rows(i).Delete()
                End If
            Next
        End If
        ' AcceptChanges physically removes the rows deleted in the loop and marks the rest
        ' unchanged. It runs even when the procedure returned no rows.
        InvoiceCost.AcceptChanges()
        cmd.Dispose()
    End Sub
    ''' <summary>
    ''' Lists every defined cost type. On failure it shows the error and returns Nothing.
    ''' </summary>
    Public Shared Function InvoiceCostList() As DataTable
        Dim Cmd As New CustomCommand("STPListInvoiceCosts", Nothing, CommandType.StoredProcedure)
        Try
            Return Cmd.Fill
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Returns only cost types with sign -1. CostAmount multiplies by Sign, so these are the costs
    ''' that lower the invoice total.
    ''' </summary>
    Public Shared Function InvoiceCostMinesList() As DataTable
        Dim Cmd As New CustomCommand("SELECT  Title,SysCode FROM InvoiceCostTbl where sign = -1", Nothing, CommandType.Text)
        Try
            Return Cmd.Fill
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
            Return Nothing
        Finally
            Cmd.Dispose()
        End Try
    End Function
    ''' <summary>
    ''' Takes the first inventory that points at this invoice, or 0 when there is none. A nonzero
    ''' value turns on CheckInventoryGoodDetail and UpdateInventorySerial, and DeleteInvoice either
    ''' refuses or asks first.
    ''' </summary>
    Private Sub GetInventorySerial()
        Dim Cmd As New CustomCommand($"SELECT InventorySerial   FROM InventoryTBL where Fk_InvoiceSerial={InvoiceSerial}", Nothing, CommandType.Text)
        If Cmd.Read = False Then
            InventorySerial = 0
            Cmd.Dispose()
        Else
            With Cmd
                InventorySerial = .Field("InventorySerial", 0)
            End With
        End If
        Cmd.Dispose()
    End Sub
    ''' <summary>
    ''' Takes the id of the TaxInvoices row for this invoice, or 0. DeleteInvoice refuses to delete
    ''' while it is nonzero.
    ''' </summary>
    Private Sub GetMovadianId()
        Dim Cmd As New CustomCommand($"SELECT Id FROM TaxInvoices where InvoiceSerialNo={InvoiceSerial}", Nothing, CommandType.Text)
        If Cmd.Read = False Then
            MovadianId = 0
            Cmd.Dispose()
        Else
            With Cmd
                MovadianId = .Field("Id", 0)
            End With
        End If
        Cmd.Dispose()
    End Sub
    ''' <summary>
    ''' Takes the distribution list that holds this invoice, or 0. DeleteInvoice refuses to delete
    ''' while it is nonzero.
    ''' </summary>
    Private Sub GetDistributionSerial()
        Dim Cmd As New CustomCommand($"SELECT  FK_DistributionSerial   FROM DistributionDetailTBL where FK_InvoiceSerial={InvoiceSerial}", Nothing, CommandType.Text)
        If Cmd.Read = False Then
            DistributionSerial = 0
            Cmd.Dispose()
        Else
            With Cmd
                DistributionSerial = .Field("FK_DistributionSerial", 0)
            End With
        End If
        Cmd.Dispose()
    End Sub

    ''' <summary>
    ''' For serial 0 the empty template is cached under "STPListInvoiceDetail0", and each invoice
    ''' gets a Copy so its edits never reach the cached table. The cache is filled before the
    ''' computed columns are added, so the cached copy never carries them and AddSomeColToInvoiceTbl
    ''' can add them again without duplicate-column errors. A stored invoice is always fetched
    ''' fresh.
    ''' </summary>
    Private Sub GetInvoiceBody(Optional ByVal currentCmd As CustomCommand = Nothing)
        Dim Cmd As New CustomCommand("STPListInvoiceDetail", Nothing, CommandType.StoredProcedure, currentCmd)
        Cmd.Parameters("InvoiceSerial", InvoiceSerial)
        If InvoiceSerial = 0 Then
            Dim DT As DataTable = Cache.GetDataTable("STPListInvoiceDetail" & InvoiceSerial)
            If DT IsNot Nothing Then
                Me.InvoiceBody = DT.Copy
            Else
                Me.InvoiceBody = Cmd.Fill
                Cache.SetDataTable("STPListInvoiceDetail" & InvoiceSerial, Me.InvoiceBody.Copy)
            End If
        Else
            Me.InvoiceBody = Cmd.Fill
        End If
        Cmd.Dispose()
        AddSomeColToInvoiceTbl()
    End Sub
    ''' <summary>
    ''' Adds the expression columns the totals and checks read. The percentages are fractions that
    ''' multiply the amounts directly. The example used below is UnitRate 12, Fee 1000, Quantity 2,
    ''' DiscountPercent 0.1, DiscountPercent2 0.05, DiscountFee 520, MaliatArzeshAfzoodeh 0.09,
    ''' Avarez 0.01, BuyLastFee 700.
    ''' </summary>
    Private Sub AddSomeColToInvoiceTbl()
        ' Defaults to an empty string so that AddError and RemoveError can read it as a string on
        ' every row.
        Dim Col As New DataColumn("Error", GetType(String))
        Col.DefaultValue = ""
        InvoiceBody.Columns.Add(Col)

        Col = New DataColumn("UnitFee", GetType(Decimal), "UnitRate * Fee")
        InvoiceBody.Columns.Add(Col)
        ' In the example, SubTotalFee is 12 × 1000 × 2 = 24000.
        Col = New DataColumn("SubTotalFee", GetType(Decimal), "UnitRate * Fee * Quantity ")
        InvoiceBody.Columns.Add(Col)
        ' The first discount applies to the full subtotal: 0.1 × 24000 = 2400.
        Col = New DataColumn("DiscountAmount", GetType(Decimal), "(DiscountPercent) * UnitRate * Fee * Quantity")
        InvoiceBody.Columns.Add(Col)
        ' The second discount applies only to what the first left, which is why its rate is
        ' reduced: (0.05 − 0.005) × 24000 = 1080.
        Col = New DataColumn("DiscountAmount2", GetType(Decimal), "(DiscountPercent2 - DiscountPercent2 * DiscountPercent) * UnitRate * Fee * Quantity")
        InvoiceBody.Columns.Add(Col)
        ' The factor 1 − 0.05 − 0.1 + 0.005 = 0.855 is the subtotal left after both percentages:
        ' 20520. Taking away DiscountFee 520 gives 20000, and 9% of that is 1800. AvarezAmount
        ' below gives 200 the same way.
        Col = New DataColumn("MaliatAmount", GetType(Decimal), "(((1 - DiscountPercent2 - DiscountPercent + DiscountPercent2 * DiscountPercent)* UnitRate * Fee * Quantity)-DiscountFee)* MaliatArzeshAfzoodeh")
        InvoiceBody.Columns.Add(Col)
        Col = New DataColumn("AvarezAmount", GetType(Decimal), "(((1 - DiscountPercent2 - DiscountPercent + DiscountPercent2 * DiscountPercent) * UnitRate * Fee * Quantity)-DiscountFee)* Avarez")
        InvoiceBody.Columns.Add(Col)
        ' The taxed base times one plus both rates: 20000 × 1.10 = 22000.
        Col = New DataColumn("TotalFee", GetType(Decimal), "(((1 - DiscountPercent2 - DiscountPercent + DiscountPercent2 * DiscountPercent)* UnitRate * Fee * Quantity)- DiscountFee)*(1+ MaliatArzeshAfzoodeh + Avarez)")
        InvoiceBody.Columns.Add(Col)
        ' A promotion row (PromotionGoodSysCode above 0) earns no revenue, so its profit is minus
        ' its purchase cost: −(12 × 700 × 2) = −16800. Other rows give 20000 − 16800 = 3200.
        Col = New DataColumn("Profit", GetType(Decimal), "IIF(ISNULL(PromotionGoodSysCode,0) > 0 , - (UnitRate * BuyLastFee * Quantity ),(((1 - DiscountPercent2 - DiscountPercent + DiscountPercent2 * DiscountPercent)* UnitRate * Fee * Quantity)- DiscountFee)-(UnitRate * BuyLastFee * Quantity ))")
        InvoiceBody.Columns.Add(Col)
        ' TotalFee without the two taxes: 22000 − 1800 − 200 = 20000. The visitor commission in
        ' VisitorAmount is based on this.
        Col = New DataColumn("VisitorAmount", GetType(Decimal), "(TotalFee - MaliatAmount - AvarezAmount)")
        InvoiceBody.Columns.Add(Col)
        ' Net price per base unit: 0.855 × 1000 − 520 / 2 / 12 ≈ 833.33. ValidateRow compares it
        ' with the purchase and sale price limits.
        Col = New DataColumn("NetFee", GetType(Decimal), "(((1 - DiscountPercent2 - DiscountPercent + DiscountPercent2 * DiscountPercent) * Fee )-(DiscountFee/Quantity/UnitRate))")
        InvoiceBody.Columns.Add(Col)
    End Sub
    ''' <summary>
    ''' Reads one header row by serial or document row, then loads the cost, body, inventory,
    ''' distribution and tax ids. Throws CustomException with the not-found message when no row
    ''' comes back.
    ''' </summary>
    Private Sub GetInfo(Optional ByVal currentCmd As CustomCommand = Nothing)
        Dim Cmd As New CustomCommand("STPGetInvoice", Nothing, CommandType.StoredProcedure, currentCmd)
        Cmd.Parameters("SysCode", InvoiceSerial, "DocRowSysCode", FK_DocsysCode)
        If Cmd.Read = False Then
            Cmd.Dispose()
            Throw New CustomException(My.Resources.InvoiceNotFoundException)
        End If
        With Cmd
            CustomerName = Cmd.Field("CustomerName")
            FK_AccountSysCode = .Field("FK_AccountSysCode", 0)
            Comment = .Field("Comment")
            RecieveDate = .Field("RecivedDate", "")
            DeliverDate = .Field("DelivaredDate", "")
            PaymentDate = .Field("PaymentDate", "")
            FollowDate = Cmd.Field("FollowDate", "")
            InvoiceDate = .Field("InvoiceDate", "")
            ' Falls back to converting InvoiceDate when the Miladi column is null. This only works
            ' because InvoiceDate was assigned on the line above.
            InvoiceMiladiDate = .Field("InvoiceMiladiDate", MYDate.ShamsiToMiladi(Me.InvoiceDate))
            UserName = .Field("UName", "")
            UserNo = .Field("UserNo", 0)
            Amani = CBool(.Field("amani", 0))
            InvoiceNo = .Field("InvoiceNo")
            VisitorSyscode = .Field("VisitorSyscode", 0)
            VisitorSyScode2 = .Field("VisitorSyScode2", 0)
            DriversSysCode = .Field("DriversSysCode", 0)
            DistributorSysCode = .Field("DistributorSysCode", 0)
            SettlementSysCode = .Field("SettlementSysCode", 0)
            Visitor2per = .Field("Visitor2Per")
            SysDate = .Field("SysDate")
            Type = .Field("Type")
            FK_DocsysCode = .Field("FK_DocsysCode", 0)
            ' Overwrites InvoiceSerial with the stored serial, so the queries at the end of this
            ' method use the database's serial even when the lookup went through the document row.
            Me.InvoiceSerial = .Field("InvoiceSerialNo")
            CurrencyID = .Field("CurrencyID", 0)
            CurRateDef = .Field("CurRateDef", 1)
            BaseRate = .Field("BaseRate", 1)
            BranchTelID = .Field("BranchTelID", 0)
            Mobile = .Field("Mobile", "")
            Address = .Field("Address", "")
            ShopToken = .Field("ShopToken", "")
            ZipCode = .Field("ZipCode", "")
            DeliverName = .Field("DeliverName", "")
            Field1 = .Field("Field1", "")
            Field2 = .Field("Field2", "")
            Field3 = .Field("Field3", "")
            Field4 = .Field("Field4", "")
            StatusID = .Field("StatusID", 0)
            StatusPromp = .Field("StatusPromp", "")
            ShopID = .Field("ShopID", 0)
            PostFollowCode = .Field("PostFollowCode", "")
            FK_ReturnResonID = .Field("FK_ReturnResonID", 0)
            Benefit = .Field("Benefit", 0)
            Me.ServerInvoiceSerial = .Field("ServerInvoiceSerial", 0)
            Me.ServerTypeID = .Field("FK_ServerTypeID", 1)
            ProjectID = .Field("Fk_ProjectID", 0)
            ProjectName = .Field("ProjectName", "")
            Me.IsFirstRemain = .Field("IsFirstRemain", False)
            ' Snapshot of the customer as loaded, compared in Save for shop invoices.
            OldAccountSysCode = .Field("FK_AccountSysCode", 0)
        End With
        Cmd.Dispose()
        ' These loads must follow the header read because they all query by the InvoiceSerial just
        ' set.
        GetInvoiceCost()
        GetInvoiceBody()
        GetInventorySerial()
        GetDistributionSerial()
        GetMovadianId()
    End Sub
#End Region
#Region "Save ,Create & delete"
    Public Event SaveCompleted(ByVal Sender As InvoiceCls)
    ''' <summary>
    ''' Call only after the transaction passed to Save has committed. It adopts the serial Save
    ''' produced, then notifies listeners with this instance.
    ''' </summary>
    Public Sub Completed()
        InvoiceSerial = NewInvoiceSerial
        RaiseEvent SaveCompleted(Me)
    End Sub
    ''' <summary>
    ''' Validates and writes the whole invoice on CurrentCMD. It opens no transaction of its own, so
    ''' any throw leaves the rollback to the caller. On exit InvoiceSerial always returns to its
    ''' value on entry; the serial used is kept in NewInvoiceSerial for Completed.
    ''' </summary>
    Public Sub Save(ByVal CurrentCMD As CustomCommand, Optional ByVal JustSaved As Boolean = False)
        ' Kept so that Finally can restore it. After a failed first save the object still reads as
        ' unsaved (serial 0), so a retry creates the header again instead of editing a row that
        ' was rolled back.
        Dim Old_ID As Object = Me.InvoiceSerial
        Try
            If CheckInvoiceBody Then FinalCheckRows(CurrentCMD)
            ' IsValidInvoiceBody first strips the stock, price, duplicate and maximum-quantity
            ' errors, so only the remaining row errors block the save. Because And evaluates both
            ' sides, that stripping also happens when CheckInvoiceBody is False.
            If Not IsValidInvoiceBody() And CheckInvoiceBody Then
                Throw New Exception(My.Resources.InvoiceBodyHasErrorMSG)
            End If
            If ShopToken <> "" And FK_AccountSysCode <> OldAccountSysCode And Me.InvoiceSerial <> 0 Then
                Throw New Exception(My.Resources.eShop_ChangeCustomerError)
            End If
            Call CheckInventoryGoodDetail()
            ' An existing invoice is rewritten: after the edit policy check its old cost and body
            ' rows are deleted, because CreateDetail and CreateCostDetail insert every row again.
            ' Sell invoices also get a limit on how many days after SysDate an edit is allowed.
            If InvoiceSerial > 0 Then
                If Not OnlyHeaderSaved Then
                    Select Case Type
                        Case InvoiveTypeCST.Sell2
                            CheckEditPolicyAndEditLimitDay(UsermanagerCls.PolicyEnum.Invoice_Sell_Edit, UsermanagerCls.PolicyEnum.Invoice_Sell_EditLimited, SysDate, ProgramSetting.Invoice.InvoiceLimitEditDay)
                        Case InvoiveTypeCST.Buy
                            CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Buy_Edit)
                        Case InvoiveTypeCST.FromBuy
                            CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromBuy_Edit)
                        Case InvoiveTypeCST.FromSell
                            CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromSell_Edit)
                        Case InvoiveTypeCST.TransferIn
                            CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferIn_Edit)
                        Case InvoiveTypeCST.TransferOut
                            CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferOut_Edit)
                    End Select
                    DeleteCostDetail(CurrentCMD)
                    DeleteDetail(CurrentCMD)
                End If
                EditInvoiceHeader(CurrentCMD)
                OnlyHeaderSaved = False
            Else
                CreateInvoiceHeader(CurrentCMD)
            End If
            ' The detail and cost inserts and the inventory link come after the header step
            ' because they use the InvoiceSerial that CreateInvoiceHeader has just set for a new
            ' invoice.
            CreateDetail(CurrentCMD)
            CreateCostDetail(CurrentCMD)
            UpdateInventorySerial(CurrentCMD)
        Catch ex As Exception
            Throw ex
        Finally
            ' Parks the serial used (new or existing) for Completed, then restores the entry value
            ' as described above.
            NewInvoiceSerial = InvoiceSerial
            InvoiceSerial = Old_ID

        End Try
    End Sub
    ''' <summary>
    ''' Wraps any failure in a CustomException with the old-body message, so the caller sees which
    ''' step failed.
    ''' </summary>
    Private Sub DeleteDetail(ByVal CurrentCMD)
        Try
            Dim cmd As New CustomCommand("[STPDeleteInvoiceBody]", Nothing, CommandType.StoredProcedure, CurrentCMD)
            cmd.Parameters("SysCode", InvoiceSerial)
            cmd.Execute()
            cmd.Dispose()
        Catch ex As Exception
            Throw New CustomException(My.Resources.EXCDeleteOldBody, ex)
        End Try
    End Sub
    Private Sub DeleteCostDetail(ByVal CurrentCMD)
        Try
            Dim cmd As New CustomCommand("[STPDeleteInvoiceCostBody]", Nothing, CommandType.StoredProcedure, CurrentCMD)
            cmd.Parameters("SysCode", InvoiceSerial)
            cmd.Execute()
            cmd.Dispose()
        Catch ex As Exception
            Throw New CustomException(My.Resources.EXCDeleteOldCost, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Picks one delete policy: Movaghat first, then Amani, then one per invoice type. The delete
    ''' procedure runs on CurrentCmd, so DeleteInvoice can keep it in its transaction.
    ''' </summary>
    Public Sub Delete(Optional ByVal CurrentCmd As CustomCommand = Nothing)
        If Movaghat Then
            CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Movaghat_Delete)
        ElseIf Amani Then
            CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Amani_Delete)
        Else
            Select Case Type
                Case InvoiveTypeCST.Sell2
                    CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Sell_Delete)
                Case InvoiveTypeCST.Buy
                    CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Buy_Delete)
                Case InvoiveTypeCST.FromBuy
                    CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromBuy_Delete)
                Case InvoiveTypeCST.FromSell
                    CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromSell_Delete)
                Case InvoiveTypeCST.TransferIn
                    CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferIn_Delete)
                Case InvoiveTypeCST.TransferOut
                    CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferOut_Delete)
            End Select
        End If
        Dim cmd As New CustomCommand("[STPDeleteInvoice]", Nothing, CommandType.StoredProcedure, CurrentCmd)
        cmd.Parameters("SysCode", InvoiceSerial)
        cmd.Execute()
        cmd.Dispose()
    End Sub
    ''' <summary>
    ''' Does nothing unless the invoice is Buy. DeleteInvoice calls it with Nothing after its
    ''' commit, so the last-fee update runs outside that transaction.
    ''' </summary>
    Public Sub UpdateBuyLastFee(ByVal CurrentCMD)
        If Me.Type <> InvoiveTypeCST.Buy Then Exit Sub
        Dim cmd As New CustomCommand("[STPUpdateLastFee]", Nothing, CommandType.StoredProcedure, CurrentCMD)
        Try
            cmd.Parameters("SysCode", InvoiceSerial)
            cmd.Execute()
        Catch ex As Exception
            Throw New CustomException(My.Resources.EXCDeleteOldBody, ex)
        Finally
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Checks the Movaghat add policy before the transaction opens. Amani is forced to False,
    ''' which, with no document linked, keeps the invoice Movaghat. On failure it rolls back, shows
    ''' the error and returns False.
    ''' </summary>
    Public Function CreateMovaghat() As Boolean
        CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Movaghat_Add)
        Dim Cmd As New CustomCommand
        Cmd.BeginTrans()
        Try
            Amani = False
            Call Save(Cmd)
            Cmd.Commit()
            Completed()
            Cmd.Dispose()
            Return True
        Catch ex As Exception
            Cmd.RollBack()
            Cmd.Dispose()
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))

        End Try
    End Function
    ''' <summary>
    ''' Has no add-policy check of its own. For a new invoice, CreateInvoiceHeader still runs
    ''' CheckPolicyForAdd inside Save.
    ''' </summary>
    Public Function CreateTransfer() As Boolean
        Dim Cmd As New CustomCommand
        Cmd.BeginTrans()
        Try
            Call Save(Cmd)
            Cmd.Commit()
            Completed()
            Cmd.Dispose()
            Return True
        Catch ex As Exception
            Cmd.RollBack()
            Cmd.Dispose()
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))

        End Try
    End Function
    ''' <summary>
    ''' Same flow as CreateMovaghat but with the Amani add policy, and Amani set to True before
    ''' saving.
    ''' </summary>
    Public Function CreateAmani() As Boolean
        CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Amani_Add)
        Dim cmd As New CustomCommand
        cmd.BeginTrans()
        Try
            Amani = True
            Save(cmd)
            cmd.Commit()
            Completed()
            cmd.Dispose()
            Return True
        Catch ex As Exception
            cmd.RollBack()
            cmd.Dispose()
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))

        End Try
    End Function

    ''' <summary>
    ''' Row failures are recorded on each row instead of thrown, so a single pass marks every
    ''' failing row. The HasErrors check afterwards then aborts the whole save. For a shop invoice a
    ''' sync marker is written after the rows.
    ''' </summary>
    Private Sub CreateDetail(ByVal CurrentCMD As CustomCommand)
        Dim DR As DataRow = Nothing
        For Each DR In InvoiceBody.Rows
            CreateARowDetail(DR, CurrentCMD)
        Next
        If InvoiceBody.HasErrors Then Throw New CustomException(My.Resources.EXCCreateBody)
        If NullFilter(ShopToken, "") <> "" And InvoiceSerial > 0 Then
            SetForUpdateDetaileShop(CurrentCMD)
        End If
    End Sub
    ''' <summary>
    ''' Deletes any pending AutoSync entry for this invoice's details, then inserts a fresh one, so
    ''' at most one marker remains per invoice from this path. Errors here are caught and dropped,
    ''' so a failed marker does not abort the save.
    ''' </summary>
    Private Sub SetForUpdateDetaileShop(ByVal CurrentCMD As CustomCommand)
        Dim cmd As New CustomCommand($" delete AutoSync where EntityId={InvoiceSerial} and EntityName='InvoiceDetail'", Nothing, CommandType.Text, CurrentCMD)
        Try
            cmd.Execute()
            cmd = New CustomCommand($"insert into AutoSync values({InvoiceSerial},'InvoiceDetail','update',GETDATE(),'galneno')", Nothing, CommandType.Text, CurrentCMD)
            cmd.Execute()
        Catch ex As Exception
        Finally
            cmd.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Opening-remain save on the caller's command, with no transaction of its own. An inventory is
    ''' created when asked for or when one is already linked, so the link stays in step with the
    ''' body.
    ''' </summary>
    Public Function CreateCloseFiscalOpeningRemain(ByVal savaAutoInventory As Boolean, ByVal currentCmd As CustomCommand) As Boolean
        Try
            Me.Amani = False
            SaveOpeningRemain(currentCmd)
            If savaAutoInventory Or Me.InventorySerial > 0 Then
                CreateInventoryForOpeningRemain(currentCmd)
            End If
            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Same as CreateCloseFiscalOpeningRemain but inside its own transaction. It rolls back and
    ''' rethrows on failure. Unlike Save it runs no body validation and does not put the serial
    ''' back.
    ''' </summary>
    Public Function CreateOpeningRemain(ByVal savaAutoInventory As Boolean) As Boolean
        Dim cmd As New CustomCommand
        cmd.BeginTrans()
        Try
            Amani = False
            SaveOpeningRemain(cmd)
            If savaAutoInventory Or Me.InventorySerial > 0 Then
                CreateInventoryForOpeningRemain(cmd)
            End If
            cmd.Commit()
            Return True
        Catch ex As Exception
            cmd.RollBack()
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Creates a TransferIn inventory when none is linked, otherwise loads the linked one. It then
    ''' lets the inventory copy this invoice as an opening remain on the same command.
    ''' </summary>
    Private Function CreateInventoryForOpeningRemain(ByVal currentCmd As CustomCommand) As Boolean
        Dim Inventory As InventoryCls
        If InventorySerial = 0 Then
            Inventory = New InventoryCls(InventoryCls.InventoryTypeCST.TransferIn)
        Else
            Inventory = New InventoryCls(InventorySerial)
        End If
        Inventory.SaveAsOpeningRemain(Me, currentCmd)
    End Function

    ''' <summary>
    ''' Writes the header, then merges the body through a table parameter instead of deleting and
    ''' reinserting rows. Because InvoiceSerial is not restored here, a newly created serial stays
    ''' on the object.
    ''' </summary>
    Private Sub SaveOpeningRemain(ByVal CurrentCMD As CustomCommand, Optional ByVal JustSaved As Boolean = False)

        Try
            If InvoiceSerial > 0 Then
                EditInvoiceHeader(CurrentCMD)
            Else
                CreateInvoiceHeader(CurrentCMD)
            End If
            CreateDetailMerge(CurrentCMD)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub CreateDetailMerge(ByVal CurrentCMD As CustomCommand)
        Dim cmd As New CustomCommand("STPInvoiceDetail_Update_Merge", Nothing, CommandType.StoredProcedure, CurrentCMD)
        Try
            cmd.Parameters("Input", GetInvoiceBodyForMerge, "InvoiceSerial", Me.InvoiceSerial)
            cmd.Execute(True)
        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Projects the body onto the columns sent as the merge input; the final False argument means
    ''' duplicate rows are kept. The Error column and the computed columns are left out because they
    ''' are not in the list.
    ''' </summary>
    Function GetInvoiceBodyForMerge() As DataTable
        Dim DT As New DataTable
        Dim DV As New DataView(InvoiceBody)
        DT = DV.ToTable("Selected", False, "GoodSysCode", "Comment", "Quantity", "Fee", "Unit", "UnitRate", "UserPrice", "SerialNo", "Size", "Color", "WareHouse", "DiscountPercent", "RowNo", "SysCode", "DiscountPercent2", "MaliatArzeshAfzoodeh", "Avarez", "DateExpire", "VisitorPer", "VisitorFee", "Cost", "Visitor", "DiscountFee")
        Return DT
    End Function
    ''' <summary>
    ''' Links the document and sets sign to 1 on its own command, outside any transaction. Returns
    ''' False on failure instead of throwing.
    ''' </summary>
    Public Function UpdateDocSysCode() As Boolean
        Dim cmd As New CustomCommand($"update InvoiceTbl set FK_DocsysCode={Me.FK_DocsysCode},sign=1 where InvoiceSerialNo={Me.InvoiceSerial}", Nothing, CommandType.Text)
        Try
            cmd.Execute(True)
            Return True
        Catch ex As Exception
            Return False
        Finally
            cmd.Dispose()
        End Try

    End Function
    ''' <summary>
    ''' Runs only when an inventory is linked, the setting is on and the invoice is not Movaghat.
    ''' Every body row must equal at least one inventory row of the same good on quantity, unit
    ''' rate, color, size, warehouse, serial and expiry. Nulls compare as 0 or an empty string.
    ''' Mismatches are written to the row, and one exception is raised at the end.
    ''' </summary>
    Private Sub CheckInventoryGoodDetail()
        If InventorySerial > 0 And ProgramSetting.Invoice.InventoryCheck And Not Me.Movaghat Then
            Dim InventoryDR As DataRow = Nothing
            Dim Inventory As New InventoryCls(InventorySerial)
            For Each DR As DataRow In InvoiceBody.Rows
                Try
                    DR("Error") = ""
                    DR.RowError = ""
                    Dim Filter As String = String.Format("GoodSysCode={0}", DR("GoodSysCode"))
                    Dim InventoryRows As DataRow() = Inventory.InventoryBody.Select(Filter)
                    If InventoryRows.Count = 0 Then
                        Throw New CustomException(My.Resources.NotExsistGoodInInventoryErr)
                    Else
                        Dim Found As Boolean = False
                        For Each ddr As DataRow In InventoryRows
                            Found = False
                            ' Found is reset for each candidate, and the loop exits on the first
                            ' match. For example, 2 boxes at rate 12 match an inventory row of 2
                            ' at rate 12, but not one of 24 at rate 1.
                            If ddr("Quantity") = DR("Quantity") And ddr("UnitRate") = DR("UnitRate") And NullFilter(ddr("Color"), 0) = NullFilter(DR("Color"), 0) And NullFilter(ddr("Size"), 0) = NullFilter(DR("Size"), 0) And NullFilter(ddr("WareHouse"), 0) = NullFilter(DR("WareHouse"), 0) And NullFilter(ddr("SerialNo"), "") = NullFilter(DR("SerialNo"), "") And NullFilter(ddr("DateExpire"), "") = NullFilter(DR("DateExpire"), "") Then
                                Found = True
                                Exit For
                            End If
                        Next
                        If Not Found Then Throw New CustomException(My.Resources.NotMatchGoodInInventoryDetailErr)

                    End If
                    DR("Error") = ""
                    DR.RowError = ""
                Catch ex As Exception
                    DR("Error") = ex.Message
                    DR.RowError = ex.Message
                End Try
            Next
            If InvoiceBody.HasErrors Then Throw New CustomException(My.Resources.EXCCreateBody)
        End If
    End Sub

    Public Function SettlementType() As String
        Dim cmd As New CustomCommand("STPGetSettlementType", Nothing, CommandType.StoredProcedure)
        cmd.Parameters("@Code", SettlementSysCode)
        cmd.Parameter("@Settlement", "", 100, ParameterDirection.Output)
        cmd.Execute()
        Dim Rv As String = NullFilter(cmd.Parameter("@Settlement"), "")
        cmd.Dispose()
        Return Rv
    End Function
    ''' <summary>
    ''' Error texts are stored as tokens in angle brackets, so a row can carry several, such as
    ''' "&lt;A&gt;&lt;B&gt;". A token that is already present is not added again. RowError is kept
    ''' equal to the Error column so that HasErrors reflects it.
    ''' </summary>
    Private Sub AddError(ByVal ErrTxt As String, Optional ByVal Handle As Integer = 0, Optional ByVal DR As DataRow = Nothing)
        ErrTxt = "<" & ErrTxt & ">"
        Dim CurrentErrText As String = DR("Error")
        If CurrentErrText.Contains(ErrTxt) Then Exit Sub
        CurrentErrText &= ErrTxt
        DR("Error") = CurrentErrText
        DR.RowError = CurrentErrText
    End Sub
    ''' <summary>
    ''' Replace removes every copy of the token. When none remain, RowError becomes empty and the
    ''' row no longer counts toward HasErrors.
    ''' </summary>
    Private Sub RemoveError(ByVal ErrTxt As String, Optional ByVal Handle As Integer = 0, Optional ByVal DR As DataRow = Nothing)
        ErrTxt = "<" & ErrTxt & ">"
        Dim CurrentErrText As String = DR("Error")
        If CurrentErrText.Contains(ErrTxt) = False Then Exit Sub
        CurrentErrText = CurrentErrText.Replace(ErrTxt, "")
        DR("Error") = CurrentErrText
        DR.RowError = CurrentErrText
    End Sub
    ''' <summary>
    ''' Fetches stock details for all goods in the body in one call, then validates row by row. A
    ''' good found there gets the stock for the row's exact warehouse, serial, expiry, size and
    ''' color. Any other good is built from GoodCls prices and units.
    ''' </summary>
    Public Sub FinalCheckRows(ByVal CurrentCMD As CustomCommand)
        Dim remainTbl As DataTable = GoodCls.GetRemainDetail_Range(CurrentCMD, GetGoodSysCodeList(), InvoiceSerial)
        Dim goodList As List(Of GoodInfoForValaidationModel) = ConvertRemainDetailToList(remainTbl)

        Dim CurrentGood As New GoodInfoForValaidationModel
        For Each dr As DataRow In InvoiceBody.Rows
            ' Each row takes its own copy of the good's entry, so narrowing its Remain below leaves
            ' goodList as it is for the rows after it.
            CurrentGood = ConvertRemainDetailToList(remainTbl).Where(Function(x) x.GoodSysCode = dr("GoodSysCode")).FirstOrDefault
            If CurrentGood IsNot Nothing Then
                Try
                    ' FirstOrDefault returns Nothing when no stock row matches the exact
                    ' combination. Reading .Remain then throws, and the Catch turns that case into
                    ' a remain of 0.
                    CurrentGood.Remain = goodList.Where(Function(x) x.GoodSysCode = dr("GoodSysCode") And x.WareHouse = NullFilter(dr("WareHouse"), 0) And x.SerialNo = NullFilter(dr("SerialNo"), "") And x.DateExpire = NullFilter(dr("DateExpire"), "") And x.Size = NullFilter(dr("Size"), 0) And x.Color = NullFilter(dr("Color"), 0)).FirstOrDefault.Remain
                Catch ex As Exception
                    CurrentGood.Remain = 0
                End Try
            Else
                Dim good As New GoodCls(dr("GoodSysCode"))
                CurrentGood = New GoodInfoForValaidationModel
                CurrentGood.SalePrice1 = good.SalePrice1
                CurrentGood.SalePrice2 = good.SalePrice2
                CurrentGood.SalePrice3 = good.SalePrice3
                CurrentGood.SalePrice4 = good.SalePrice4
                CurrentGood.SalePrice5 = good.SalePrice5
                CurrentGood.FstUnit = good.FstUnit
                CurrentGood.SecUnit = good.SecUnit
                CurrentGood.UnitRate = good.UnitRate
                CurrentGood.Type = good.Type
                CurrentGood.NotReturn = good.NotReturn
                CurrentGood.DiscountPer = good.DiscountPer

            End If
            ValidateRow(dr, CurrentGood)

        Next
    End Sub
    ''' <summary>
    ''' DateExpire is trimmed so that padded values from the database compare equal to the row's
    ''' DateExpire in FinalCheckRows. Note that the discount comes from the column spelled
    ''' DiscontPer.
    ''' </summary>
    Public Function ConvertRemainDetailToList(ByVal dt As DataTable) As List(Of GoodInfoForValaidationModel)
        Dim lst As New List(Of GoodInfoForValaidationModel)
        For Each dr As DataRow In dt.Rows
            Dim gInfo As New GoodInfoForValaidationModel
            gInfo.GoodSysCode = dr("GoodSysCode")
            gInfo.Remain = dr("Remain")
            gInfo.Color = dr("Color")
            gInfo.Size = dr("Size")
            gInfo.SerialNo = dr("SerialNo")
            gInfo.WareHouse = dr("WareHouse")
            gInfo.DateExpire = dr("DateExpire").ToString().Trim()
            gInfo.SalePrice1 = dr("SalePrice1")
            gInfo.SalePrice2 = dr("SalePrice2")
            gInfo.SalePrice3 = dr("SalePrice3")
            gInfo.SalePrice4 = dr("SalePrice4")
            gInfo.SalePrice5 = dr("SalePrice5")
            gInfo.UnitRate = dr("UnitRate")
            gInfo.FstUnit = dr("FstUnit")
            gInfo.SecUnit = dr("SecUnit")
            gInfo.DiscountPer = dr("DiscontPer")
            gInfo.MaxQTY = dr("MaxQTY")
            gInfo.BuyLastFee = dr("BuyLastFee")
            gInfo.LastFeeNoCost = dr("LastFeeNoCost")
            gInfo.Type = dr("Type")
            lst.Add(gInfo)
        Next
        Return lst
    End Function

    ''' <summary>
    ''' One Id per body row, in row order. A good that appears on two rows appears twice.
    ''' </summary>
    Public Function GetGoodSysCodeList() As DataTable
        Dim dt As New DataTable
        Dim col As New DataColumn("Id", GetType(Integer))
        dt.Columns.Add(col)

        For Each dr As DataRow In InvoiceBody.Rows
            Dim ndr As DataRow = dt.NewRow()
            ndr("Id") = dr("GoodSysCode")
            dt.Rows.Add(ndr)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Each check either adds or removes its own error token, so validating the row again clears
    ''' errors that have since been fixed. Any exception inside the checks is caught, leaving the
    ''' row's errors as they stood.
    ''' </summary>
    Public Sub ValidateRow(ByVal dr As DataRow, ByVal CurrentGood As GoodInfoForValaidationModel)
        Try
            ' UnitRate 1 must use the good's first unit. A rate equal to the good's UnitRate must
            ' use its second unit. Any other rate is an error. For example, rate 12 on a good with
            ' rate 12 needs SecUnit.
            If dr("UnitRate") = 1 Then
                If dr("Unit") <> CurrentGood.FstUnit Then AddError(My.Resources.UnitAndUnitRateNotMachedErr, 0, dr) Else RemoveError(My.Resources.UnitAndUnitRateNotMachedErr, 0, dr)
            Else
                If Convert.ToSingle(dr("UnitRate")) = CurrentGood.UnitRate Then
                    If dr("Unit") <> CurrentGood.SecUnit Then AddError(My.Resources.UnitAndUnitRateNotMachedErr, 0, dr) Else RemoveError(My.Resources.UnitAndUnitRateNotMachedErr, 0, dr)
                Else
                    AddError(My.Resources.UnitAndUnitRateNotMachedErr, 0, dr)
                End If
            End If
            If dr("Quantity") <= 0 Then AddError(My.Resources.QuantityLessThanAcceptable, 0, dr) Else RemoveError(My.Resources.QuantityLessThanAcceptable, 0, dr)
            ' Sell checks, applied only when the setting is on and the user may see good info.
            ' Goods with Type 4 skip the remain test, and NetFee may not fall below BuyLastFee.
            If Me.Type = InvoiveTypeCST.Sell2 And ProgramSetting.Invoice.Sell.CheckMojoodiAndPriceInFactor Then
                If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Good_ShowInfo, True) Then
                    Dim Remain As Double = CurrentGood.Remain
                    If dr("Quantity") * dr("UnitRate") > Remain And CurrentGood.Type <> 4 Then AddError(My.Resources.e50603, 0, dr) Else RemoveError(My.Resources.e50603, 0, dr)
                    If dr("NetFee") < CurrentGood.BuyLastFee Then AddError(My.Resources.FiLessThanKharidError, 0, dr) Else RemoveError(My.Resources.FiLessThanKharidError, 0, dr)
                End If
            End If
            ' For Sell and TransferOut the base-unit quantity may not exceed the remain: 2 × 12 =
            ' 24 against a remain of 20 fails. Users without the price override policy must also
            ' stay within MaxSalePrice and, except for Type 4 goods, at or above BuyLastFee.
            If Me.Type = InvoiveTypeCST.Sell2 Or Me.Type = InvoiveTypeCST.TransferOut Then
                If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Ignor_Availability, True) = False Or ProgramSetting.Invoice.Sell.ErrorForStockAvailability Then
                    Dim Remain As Double = CurrentGood.Remain
                    If dr("Quantity") * dr("UnitRate") > Remain Then AddError(My.Resources.Err50603, 0, dr) Else RemoveError(My.Resources.Err50603, 0, dr)
                End If
                If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_SellUnderAndAbovePrice, True) = False Then
                    If CurrentGood.Type = 4 Then
                        If NullFilter(dr("NetFee"), 0) > CurrentGood.MaxSalePrice Then AddError(My.Resources.Err50611, 0, dr) Else RemoveError(My.Resources.Err50611, 0, dr)
                    Else
                        If NullFilter(dr("NetFee"), 0) > CurrentGood.MaxSalePrice Or NullFilter(dr("NetFee"), 0) < CurrentGood.BuyLastFee Then AddError(My.Resources.Err50611, 0, dr) Else RemoveError(My.Resources.Err50611, 0, dr)
                    End If
                End If
            End If
            If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_DiscountPer1, True) = False Then
                If NullFilter(dr("DiscountPercent"), 0) > CurrentGood.DiscountPer Then AddError(My.Resources.DiscountPer1NotValidErr, 0, dr) Else RemoveError(My.Resources.DiscountPer1NotValidErr, 0, dr)
            End If
            If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_DiscountPer2, True) = False Then
                If NullFilter(dr("DiscountPercent2"), 0) <> 0 Then AddError(My.Resources.DiscountPer2NotValidErr, 0, dr) Else RemoveError(My.Resources.DiscountPer2NotValidErr, 0, dr)
            End If

            If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_DiscountFee, True) = False Then
                ' Caps DiscountFee at the good's DiscountPer times SubTotalFee. With DiscountPer
                ' 0.1 and SubTotalFee 24000 the cap is 2400, so 520 passes.
                If NullFilter(dr("DiscountFee"), 0) > CurrentGood.DiscountPer * NullFilter(dr("SubTotalFee"), 0) Then AddError(My.Resources.DiscountFeeNotValidErr, 0, dr) Else RemoveError(My.Resources.DiscountFeeNotValidErr, 0, dr)
            End If
            If Me.Type = InvoiveTypeCST.Sell2 Then
                If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_ChangePrice, True) = False Then
                    Dim Price As New Decimal
                    Price = NullFilter(dr("Fee"), 0)
                    ' Without the change-price policy, Fee must equal one of the five sale prices,
                    ' and the user needs the policy for that price. Select Case takes the first
                    ' equal price, so when two sale prices are equal, the lower-numbered price's
                    ' policy decides.
                    Select Case (Price)
                        Case CurrentGood.SalePrice1
                            If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice1, True) = False Then AddError(My.Resources.SalePriceIsNotValid, 0, dr) Else RemoveError(My.Resources.SalePriceIsNotValid, 0, dr)
                        Case CurrentGood.SalePrice2
                            If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice2, True) = False Then AddError(My.Resources.SalePriceIsNotValid, 0, dr) Else RemoveError(My.Resources.SalePriceIsNotValid, 0, dr)
                        Case CurrentGood.SalePrice3
                            If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice3, True) = False Then AddError(My.Resources.SalePriceIsNotValid, 0, dr) Else RemoveError(My.Resources.SalePriceIsNotValid, 0, dr)
                        Case CurrentGood.SalePrice4
                            If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice4, True) = False Then AddError(My.Resources.SalePriceIsNotValid, 0, dr) Else RemoveError(My.Resources.SalePriceIsNotValid, 0, dr)
                        Case CurrentGood.SalePrice5
                            If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_SalePrice5, True) = False Then AddError(My.Resources.SalePriceIsNotValid, 0, dr) Else RemoveError(My.Resources.SalePriceIsNotValid, 0, dr)
                        Case Else
                            AddError(My.Resources.SalePriceIsNotValid, 0, dr)
                    End Select
                Else
                    ' With the change-price policy, group 1 is not limited. Other users under the
                    ' limit policy must keep NetFee between SalePrice4 and SalePrice5.
                    If AppVar.CurrentUser.UserGroupId <> 1 Then
                        If CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Access_LimitBetweenSalePrice4And5, True) Then
                            If dr("NetFee") < CurrentGood.SalePrice4 Or dr("NetFee") > CurrentGood.SalePrice5 Then AddError(My.Resources.UserPriceLimitedErrMsg, 0, dr) Else RemoveError(My.Resources.UserPriceLimitedErrMsg, 0, dr)
                        End If
                    End If
                End If
            End If
            ' Only for a new Buy invoice: incoming base units plus the current remain may not
            ' exceed MaxQTY. 24 + 80 against a maximum of 100 fails.
            If Me.Type = InvoiveTypeCST.Buy And ProgramSetting.Invoice.Buy.CheckMaxMojoodiInInvoiceBuy And Me.InvoiceSerial = 0 Then
                If dr("Quantity") * dr("UnitRate") + CurrentGood.Remain > CurrentGood.MaxQTY Then AddError(My.Resources.e50606, 0, dr) Else RemoveError(My.Resources.e50606, 0, dr)
            End If
            If Me.Type = InvoiveTypeCST.FromSell Then
                If CurrentGood.NotReturn Then AddError(My.Resources.GoodNotReturnErr, 0, dr) Else RemoveError(My.Resources.GoodNotReturnErr, 0, dr)
            End If
            If CurrentGood.SerialNo Then
                If NullFilter(dr("SerialNo"), "") = "" Then AddError(My.Resources.SerialNoNotEntered, 0, dr) Else RemoveError(My.Resources.SerialNoNotEntered, 0, dr)
                If dr("Quantity") <> 1 Or dr("UnitRate") <> 1 Then AddError(My.Resources.e50609, 0, dr) Else RemoveError(My.Resources.e50609, 0, dr)
            End If
            ' When the good tracks expiry, the row needs a DateExpire of exactly ten characters.
            If CurrentGood.DateExpire Then
                If NullFilter(dr("DateExpire"), "") = "" Or dr("DateExpire").ToString.Length <> 10 Then
                    AddError(My.Resources.DateExpireNotEntered, 0, dr)
                Else
                    RemoveError(My.Resources.DateExpireNotEntered, 0, dr)
                End If
            End If
            ' When any warehouses are defined, every row must name one, since 0 or null is treated
            ' as not chosen.
            If GoodCls.WareHouseList(, False).Rows.Count > 0 Then
                If NullFilter(dr("WareHouse"), 0) = 0 Then
                    AddError(My.Resources.NotChooseWareHouseWarning, 0, dr)
                Else
                    RemoveError(My.Resources.NotChooseWareHouseWarning, 0, dr)
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Removes the stock, purchase-price, duplicate-good and maximum-quantity tokens from every
    ''' row, then reports whether any row error remains. This is what lets those conditions warn
    ''' without blocking Save.
    ''' </summary>
    Private Function IsValidInvoiceBody() As Boolean
        Dim DR As DataRow
        For Each DR In InvoiceBody.Rows
            RemoveError(My.Resources.e50603, 0, DR)
            RemoveError(My.Resources.FiLessThanKharidError, 0, DR)
            RemoveError(My.Resources.DuplicateGoodInFactorError, 0, DR)
            RemoveError(My.Resources.e50606, 0, DR)
        Next
        Return InvoiceBody.HasErrors = False
    End Function
    Private Sub CreateARowDetail(ByVal DR As DataRow, ByVal CurrentCMD As CustomCommand)
        Dim cmd As New CustomCommand("STPCreateinvoicedetail", Nothing, CommandType.StoredProcedure, CurrentCMD)
        Try
            Dim IgnorAvailability As Boolean = False
            Dim IgnorLowPrice As Boolean = False
            If Type = InvoiveTypeCST.Sell2 Then
                ' Sell only. Group 1, and users with the ignore-availability policy, may skip the
                ' stock check unless the setting demands a stock error. Everyone else is checked.
                ' Other invoice types send True for both flags, so the procedure skips those
                ' checks.
                IgnorAvailability = IIf(AppVar.CurrentUser.UserGroupId = 1, Not ProgramSetting.Invoice.Sell.ErrorForStockAvailability, IIf(CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_Ignor_Availability, True), Not ProgramSetting.Invoice.Sell.ErrorForStockAvailability, False))
                IgnorLowPrice = CheckPolicy(UsermanagerCls.PolicyEnum.Anbar_SellUnderAndAbovePrice, True)
            Else
                IgnorAvailability = True
                IgnorLowPrice = True
            End If

            cmd.Parameters("GoodSysCode", DR("GoodSysCode"), "Comment", DR("Comment"), "Quantity", DR("Quantity"), "Fee", DR("Fee"), "Unit", DR("Unit"),
                                    "UnitRate", DR("UnitRate"), "UserPrice", DR("UserPrice"), "SerialNo", DR("SerialNo"), "Size", DR("Size"), "Color",
                                    DR("Color"), "WareHouse", DR("WareHouse"), "FK_InvoiceSysCode", InvoiceSerial, "DiscountPercent", NullFilter(DR("DiscountPercent"), 0), "DiscountPercent2", NullFilter(DR("DiscountPercent2"), 0), "Term", DR("Term"), "RowNo", DR("RowNo"),
                                    "@IgnoreAvailability", IgnorAvailability, "@IgnorLowPrice", IgnorLowPrice, "@invoiceType", Type,
                                        "@MaliatArzeshAfzoodeh", DR("MaliatArzeshAfzoodeh"),
                                        "@Avarez", DR("Avarez"),
                                        "@DateExpire", DR("DateExpire"), "@CurID", CurrencyID, "@BaseRate", BaseRate, "@CurRateDef", CurRateDef,
                                        "@DiscountFee", DR("DiscountFee"), "@VisitorSysCode", DR("Visitor"), "@Cost", DR("Cost"),
                                        "@VisitorFee", DR("VisitorFee"), "@VisitorPer", DR("VisitorPer"),
                                        "WeightCar", DR("WeightCar"), "WeighCarwithBar", DR("WeighCarwithBar"), "BenefitCost", DR("BenefitCost"), "PromotionGoodSysCode", DR("PromotionGoodSysCode"))
            ' A success clears the row's error, and a failure stores the exception message on the
            ' row. CreateDetail checks HasErrors once all rows have been sent.
            cmd.Execute(True)
            DR("Error") = ""
            DR.RowError = ""
        Catch ex As Exception
            DR("Error") = ex.Message
            DR.RowError = ex.Message
        Finally
            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' For each type, checks the add policy and the out-of-date add policy against
    ''' InvoiceMiladiDate. A type outside the listed cases gets no check.
    ''' </summary>
    Private Sub CheckPolicyForAdd()
        Select Case Type
            Case InvoiveTypeCST.Sell2
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Sell_Add)
                CheckOutOfDate(UsermanagerCls.PolicyEnum.Invoice_Sell_AddOutOfDate, InvoiceMiladiDate)
            Case InvoiveTypeCST.Buy
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_Buy_Add)
                CheckOutOfDate(UsermanagerCls.PolicyEnum.Invoice_Buy_AddOutOfDate, InvoiceMiladiDate)
            Case InvoiveTypeCST.FromBuy
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromBuy_Add)
                CheckOutOfDate(UsermanagerCls.PolicyEnum.Invoice_FromBuy_AddOutOfDate, InvoiceMiladiDate)
            Case InvoiveTypeCST.FromSell
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_FromSell_Add)
                CheckOutOfDate(UsermanagerCls.PolicyEnum.Invoice_FromSell_AddOutOfDate, InvoiceMiladiDate)
            Case InvoiveTypeCST.TransferIn
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferIn_Add)
                CheckOutOfDate(UsermanagerCls.PolicyEnum.Invoice_TransferIn_AddOutOfDate, InvoiceMiladiDate)
            Case InvoiveTypeCST.TransferOut
                CheckPolicy(UsermanagerCls.PolicyEnum.Invoice_TransferOut_Add)
                CheckOutOfDate(UsermanagerCls.PolicyEnum.Invoice_TransferOut_AddOutOfDate, InvoiceMiladiDate)
        End Select
    End Sub
    ''' <summary>
    ''' Checks the add policies, then inserts the header. Benefit is ProfitAmount as computed at
    ''' this moment, and a missing signature is sent as DBNull. The procedure's return value becomes
    ''' InvoiceSerial, which the detail and cost inserts in Save then use.
    ''' </summary>
    Private Sub CreateInvoiceHeader(ByVal CurrentCMD As CustomCommand)
        CheckPolicyForAdd()
        Dim cmd As New CustomCommand("STPCreateinvoice", Nothing, CommandType.StoredProcedure, CurrentCMD)
        Try
            cmd.Parameters("CustomerName", CustomerName, "FK_AccountSysCode", FK_AccountSysCode, "Comment", Comment, "InvoiceDate", InvoiceDate,
                           "FK_DocsysCode", FK_DocsysCode, "amani", Amani, "InvoiceNo", InvoiceNo,
                           "VisitorSyscode", VisitorSyscode, "Type", Type, "VisitorSyScode2", VisitorSyScode2,
                           "DriversSysCode", DriversSysCode, "DistributorSysCode", DistributorSysCode, "SettlementSysCode", SettlementSysCode, "Visitor2per", Visitor2per,
                           "@RecievedDate", RecieveDate,
                           "@DeliveredtDate", DeliverDate,
                           "paymentDate", PaymentDate,
                           "FollowDate", FollowDate, "CurrencyID", CurrencyID, "CurRateDef", CurRateDef, "BaseRate", BaseRate, "BranchTelID", BranchTelID,
                           "@ServerInvoiceSerial", ServerInvoiceSerial, "@ServerTypeID", ServerTypeID, "Mobile", Mobile, "Address", Address,
                           "ShopToken", ShopToken, "ZipCode", ZipCode, "DeliverName", DeliverName, "StatusID", StatusID,
                           "StatusPromp", StatusPromp,
                           "ShopID", ShopID, "Field1", Field1, "Field2", Field2, "Field3", Field3, "Field4", Field4, "Benefit", ProfitAmount,
                           "ProjectID", ProjectID, "IsFirstRemain", IsFirstRemain, "YearId", yearId)
            cmd.Parameter("Signature", IIf(Signature IsNot Nothing, Signature, DBNull.Value), SqlDbType.Image)

            cmd.Parameter("SysCode", 0, ParameterDirection.ReturnValue)
            cmd.Execute(True)
            Me.InvoiceSerial = cmd.Parameter("syscode")
        Catch ex As Exception
            Throw New CustomException(My.Resources.EXCMakeHeader, ex)
        Finally
            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Inserts only the header and sets OnlyHeaderSaved, so the next Save adds rows without
    ''' deleting old ones or checking the edit policy.
    ''' </summary>
    Public Sub CreateOnlyHeader(ByVal CurrentCMD As CustomCommand)
        Call CreateInvoiceHeader(CurrentCMD)
        Me.OnlyHeaderSaved = True
    End Sub
    ''' <summary>
    ''' Updates the header in place. Type, status, shop token, signature, server and year fields are
    ''' not sent, so an edit cannot change them; Benefit is recomputed from ProfitAmount.
    ''' </summary>
    Private Sub EditInvoiceHeader(ByVal CurrentCMD As CustomCommand)
        Dim cmd As New CustomCommand("STPEditinvoice", Nothing, CommandType.StoredProcedure, CurrentCMD)
        Try
            cmd.Parameters("SysCode", InvoiceSerial, "CustomerName", CustomerName, "FK_AccountSysCode", FK_AccountSysCode, "Comment", Comment, "InvoiceDate", InvoiceDate,
                           "FK_DocsysCode", FK_DocsysCode, "amani", Amani, "VisitorSyScode2", VisitorSyScode2,
                           "DriversSysCode", DriversSysCode, "DistributorSysCode", DistributorSysCode, "SettlementSysCode", SettlementSysCode, "Visitor2per", Visitor2per,
                           "InvoiceNo", InvoiceNo, "VisitorSyscode", VisitorSyscode, "@RecievedDate", RecieveDate, "@DeliveredtDate", DeliverDate, "@paymentDate", PaymentDate, "@FollowDate", FollowDate,
                           "CurrencyID", CurrencyID, "CurRateDef", CurRateDef, "BaseRate", BaseRate, "BranchTelID", BranchTelID,
                           "Mobile", Mobile, "Address", Address, "ZipCode", ZipCode, "DeliverName", DeliverName, "Field1", Field1, "Field2", Field2, "Field3", Field3, "Field4", Field4, "Benefit", ProfitAmount, "ProjectID", ProjectID)
            cmd.Execute(True)
        Catch ex As Exception
            Throw New CustomException(My.Resources.EXCMakeHeader, ex)
        Finally
            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Updates status, delivery and follow-up fields on its own command, outside any transaction.
    ''' Failures are reported with the header message.
    ''' </summary>
    Public Sub EditInvoiceStatus()
        Dim cmd As New CustomCommand("STPEditInvoiceStatus", Nothing, CommandType.StoredProcedure)
        Try
            cmd.Parameters("SysCode", InvoiceSerial, "StatusID", StatusID, "StatusPromp", StatusPromp, "DeliverDate", DeliverDate, "RecieveDate", RecieveDate, "PostFollowCode", PostFollowCode, "FK_ReturnResonID", FK_ReturnResonID)
            cmd.Execute(True)
        Catch ex As Exception
            Throw New CustomException(My.Resources.EXCMakeHeader, ex)
        Finally
            cmd.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Writes the visible and hidden cost rows together, skipping any with a zero or null amount.
    ''' One failure aborts the loop with the cost message.
    ''' </summary>
    Private Sub CreateCostDetail(ByVal CurrentCMD As CustomCommand)
        Try
            Dim DR As DataRow
            For Each DR In InvoiceCost.Rows.Cast(Of DataRow).Concat(HiddenCost.Rows.Cast(Of DataRow))
                If NullFilter(DR("Amount"), 0) <> 0 Then CreateACostRowDetail(DR, CurrentCMD)
            Next
        Catch ex As Exception
            Throw New CustomException(My.Resources.EXCCreateCost, ex)
        End Try
    End Sub
    Private Sub CreateACostRowDetail(ByVal DR As DataRow, ByVal CurrentCMD As CustomCommand)
        Dim cmd As New CustomCommand("STPCreateInvoiceCostDetail", Nothing, CommandType.StoredProcedure, CurrentCMD)
        cmd.Parameters("FK_FactorSerialNo", InvoiceSerial, "FK_InvoiceCostSysCode", DR("SysCode"), "Amount", DR("Amount"), "@CurID", CurrencyID, "@BaseRate", BaseRate, "@CurRateDef", CurRateDef)
        cmd.Execute(True)
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Links the inventory to this invoice only for non-Movaghat invoices, and only when no
    ''' inventory already points at it. This keeps the link from being made twice.
    ''' </summary>
    Private Sub UpdateInventorySerial(ByVal CurrentCMD As CustomCommand)
        If Not Movaghat And InventorySerial > 0 Then
            Dim cmd As New CustomCommand($"if not exists (select * from InventoryTBL where Fk_InvoiceSerial={Me.InvoiceSerial}) update InventoryTBL set Fk_InvoiceSerial={Me.InvoiceSerial} where InventorySerial={InventorySerial}", Nothing, CommandType.Text, CurrentCMD)
            cmd.Execute(True)
            cmd.Dispose()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Builds a new PersonAccount on each read unless _VisitorInfo already holds the same account.
    ''' Returns Nothing when VisitorSyscode is 0 or less.
    ''' </summary>
    Public ReadOnly Property VisitorInfo As PersonAccount
        Get
            If _VisitorInfo IsNot Nothing AndAlso _VisitorInfo.AccountCode = VisitorSyscode Then
                Return _VisitorInfo
            Else
                If VisitorSyscode > 0 Then
                    Return New PersonAccount(VisitorSyscode, 0, False)
                Else
                    Return Nothing
                End If
            End If
        End Get
    End Property
    Public ReadOnly Property Visitor2Info As PersonAccount
        Get
            If _Visitor2Info IsNot Nothing AndAlso _Visitor2Info.AccountCode = VisitorSyScode2 Then
                Return _Visitor2Info
            Else
                If VisitorSyScode2 > 0 Then
                    Return New PersonAccount(VisitorSyScode2, 0, False)
                Else
                    Return Nothing
                End If
            End If
        End Get
    End Property
    ''' <summary>
    ''' Body total plus signed costs. With a body of 22000 and costs of 500 this is 22500.
    ''' </summary>
    Public ReadOnly Property TotalAmount As Decimal
        Get
            Return InvoiceAmount + CostAmount
        End Get
    End Property
    ''' <summary>
    ''' Sum of row Profit, skipping deleted rows, minus the signed cost total. Row profit 3200 with
    ''' costs 500 gives 2700.
    ''' </summary>
    Public ReadOnly Property ProfitAmount As Decimal
        Get
            Dim Total As Decimal = 0
            For Each DR As DataRow In InvoiceBody.Rows
                If DR.RowState <> DataRowState.Deleted Then
                    Total += NullFilter(DR("Profit"), 0)
                End If
            Next
            Return Total - CostAmount
        End Get
    End Property
    ''' <summary>
    ''' Sums TotalFee over rows not deleted and rounds to the culture's currency decimal digits. The
    ''' tax, levy and discount totals below follow the same rule.
    ''' </summary>
    Public ReadOnly Property InvoiceAmount As Decimal
        Get
            Dim total As Decimal = 0
            For Each DR As DataRow In InvoiceBody.Rows
                If DR.RowState <> DataRowState.Deleted Then total += NullFilter(DR("TotalFee"), 0)
            Next
            Return Math.Round(total, AppVar.Culcure.NumberFormat.CurrencyDecimalDigits)
        End Get
    End Property
    Public ReadOnly Property InvoiceAmountMaliat As Decimal
        Get
            Dim total As Decimal = 0
            For Each DR As DataRow In InvoiceBody.Rows
                If DR.RowState <> DataRowState.Deleted Then total += NullFilter(DR("MaliatAmount"), 0)
            Next
            Return Math.Round(total, AppVar.Culcure.NumberFormat.CurrencyDecimalDigits)
        End Get
    End Property
    Public ReadOnly Property InvoiceAmountAvarez As Decimal
        Get
            Dim total As Decimal = 0
            For Each DR As DataRow In InvoiceBody.Rows
                If DR.RowState <> DataRowState.Deleted Then total += NullFilter(DR("AvarezAmount"), 0)
            Next
            Return Math.Round(total, AppVar.Culcure.NumberFormat.CurrencyDecimalDigits)
        End Get
    End Property
    Public ReadOnly Property InvoiceTotalDiscountAmount As Decimal
        Get
            Dim total As Decimal = 0
            For Each DR As DataRow In InvoiceBody.Rows
                If DR.RowState <> DataRowState.Deleted Then
                    total += NullFilter(DR("DiscountAmount"), 0) + NullFilter(DR("DiscountAmount2"), 0) + NullFilter(DR("DiscountFee"), 0)
                End If
            Next
            Return Math.Round(total, AppVar.Culcure.NumberFormat.CurrencyDecimalDigits)
        End Get
    End Property
    ''' <summary>
    ''' Sums TotalFee only over rows flagged IsCardDiscount, without rounding.
    ''' </summary>
    Public ReadOnly Property InvoiceAmountNoDiscountCard As Decimal
        Get
            Dim total As Decimal = 0
            For Each DR As DataRow In InvoiceBody.Rows
                If DR.RowState <> DataRowState.Deleted And NullFilter(DR("IsCardDiscount"), False) = True Then
                    total += NullFilter(DR("TotalFee"), 0)
                End If
            Next
            Return total
        End Get
    End Property
    ''' <summary>
    ''' Returns 0 without a visitor or without auto-doc. The per-invoice share is (TotalAmount − tax
    ''' − levy) × VisitorPer: (22500 − 1800 − 200) × 0.02 = 410. The per-good modes then add each
    ''' row's VisitorAmount times the good's rate; the group rates are divided by 100 and the good
    ''' rate is not. Each row loads a GoodCls.
    ''' </summary>
    Public ReadOnly Property VisitorAmount As Decimal
        Get
            If Me.VisitorInfo Is Nothing Then
                Return 0
            End If
            If Not Me.VisitorInfo.VisitorAutoDoc Then
                Return 0
            End If
            Dim Total As New Decimal
            If Me.VisitorInfo.VisitorPerActiveStat Then
                Total += (Me.TotalAmount - Me.InvoiceAmountMaliat - Me.InvoiceAmountAvarez) * Me.VisitorInfo.VisitorPer
            End If
            Dim eGood As GoodCls
            Select Case Me.VisitorInfo.VisitorGoodActiveStat
                Case PersonAccount.VisitorGoodStatus.GoodsVisitorPer
                    For Each dr As DataRow In Me.InvoiceBody.Rows
                        eGood = New GoodCls(dr("GoodSysCode"))
                        Total += eGood.VisitorPer * NullFilter(dr("VisitorAmount"), 0)
                    Next
                Case PersonAccount.VisitorGoodStatus.GoodsGroupsAll
                    For Each dr As DataRow In Me.InvoiceBody.Rows
                        eGood = New GoodCls(dr("GoodSysCode"))
                        Total += (eGood.Group2VisitorPer * NullFilter(dr("VisitorAmount"), 0)) / 100
                    Next
                Case PersonAccount.VisitorGoodStatus.GoodsGroupSelected
                    For Each dr As DataRow In Me.InvoiceBody.Rows
                        eGood = New GoodCls(dr("GoodSysCode"))
                        If eGood.Groupid2 = Me.VisitorInfo.VisitorGoodGroupCode Then
                            Total += (eGood.Group2VisitorPer * NullFilter(dr("VisitorAmount"), 0)) / 100
                        End If
                    Next
                Case PersonAccount.VisitorGoodStatus.GoodsVisitorPerWithGroup
                    For Each dr As DataRow In Me.InvoiceBody.Rows
                        eGood = New GoodCls(dr("GoodSysCode"))
                        If eGood.Groupid2 = Me.VisitorInfo.VisitorGoodGroupCode Then
                            Total += eGood.VisitorPer * NullFilter(dr("VisitorAmount"), 0)
                        Else
                            ' A good outside the visitor's group asks the user, and any answer
                            ' other than Yes throws NullException, which ends the calculation.
                            If MyMsgBox(String.Format(My.Resources.ErrFactorHasMultiGoodGroupswithvisitor, eGood.Title), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Exclamation) <> MsgBoxResult.Yes Then Throw New NullException
                        End If
                    Next
            End Select
            Return Math.Round(Total, AppVar.Culcure.NumberFormat.CurrencyDecimalDigits)
        End Get
    End Property
    ''' <summary>
    ''' Differs from VisitorAmount in its invoice-level share: it uses this invoice's Visitor2per on
    ''' the full TotalAmount, taxes included. 22500 × 0.01 = 225.
    ''' </summary>
    Public ReadOnly Property Visitor2Amount As Decimal
        Get
            If Me.Visitor2Info Is Nothing Then
                Return 0
            End If
            If Not Me.Visitor2Info.VisitorAutoDoc Then
                Return 0
            End If
            Dim Total As New Decimal
            If Me.Visitor2Info.VisitorPerActiveStat Then
                Total += Me.TotalAmount * Me.Visitor2per
            End If

            Dim eGood As GoodCls
            Select Case Me.Visitor2Info.VisitorGoodActiveStat
                Case PersonAccount.VisitorGoodStatus.GoodsVisitorPer
                    For Each dr As DataRow In Me.InvoiceBody.Rows
                        eGood = New GoodCls(dr("GoodSysCode"))
                        Total += eGood.VisitorPer * NullFilter(dr("VisitorAmount"), 0)
                    Next
                Case PersonAccount.VisitorGoodStatus.GoodsGroupsAll
                    For Each dr As DataRow In Me.InvoiceBody.Rows
                        eGood = New GoodCls(dr("GoodSysCode"))
                        Total += (eGood.Group2VisitorPer * NullFilter(dr("VisitorAmount"), 0)) / 100
                    Next
                Case PersonAccount.VisitorGoodStatus.GoodsGroupSelected
                    For Each dr As DataRow In Me.InvoiceBody.Rows
                        eGood = New GoodCls(dr("GoodSysCode"))
                        If eGood.Groupid2 = Me.Visitor2Info.VisitorGoodGroupCode Then
                            Total += (eGood.Group2VisitorPer * NullFilter(dr("VisitorAmount"), 0)) / 100
                        End If
                    Next
                Case PersonAccount.VisitorGoodStatus.GoodsVisitorPerWithGroup
                    For Each dr As DataRow In Me.InvoiceBody.Rows
                        eGood = New GoodCls(dr("GoodSysCode"))
                        If eGood.Groupid2 = Me.Visitor2Info.VisitorGoodGroupCode Then
                            Total += eGood.VisitorPer * NullFilter(dr("VisitorAmount"), 0)
                        Else
                            If MyMsgBox(String.Format(My.Resources.ErrFactorHasMultiGoodGroupswithvisitor, eGood.Title), MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2 Or MsgBoxStyle.Exclamation) <> MsgBoxResult.Yes Then Throw New NullException
                        End If
                    Next
            End Select
            Return Math.Round(Total, AppVar.Culcure.NumberFormat.CurrencyDecimalDigits)
        End Get
    End Property

    ''' <summary>
    ''' Falls through to the Boolean default False when there is no visitor.
    ''' </summary>
    Public ReadOnly Property VisitorInDoc As Boolean
        Get
            If Me.VisitorInfo IsNot Nothing Then Return Me.VisitorInfo.VisitorAutoDoc
        End Get
    End Property
    Public ReadOnly Property Visitor2InDoc As Boolean
        Get
            If Me.Visitor2Info IsNot Nothing Then Return Me.Visitor2Info.VisitorAutoDoc
        End Get
    End Property
    ''' <summary>
    ''' Each visible or hidden row adds Amount times Sign. Freight 500 at sign 1 and a deduction of
    ''' 200 at sign −1 give 300.
    ''' </summary>
    Public ReadOnly Property CostAmount As Decimal
        Get
            Dim Total As Decimal = 0
            For Each DR As DataRow In InvoiceCost.Rows.Cast(Of DataRow).Concat(HiddenCost.Rows.Cast(Of DataRow))
                Total += NullFilter(DR("Amount"), 0) * DR("Sign")
            Next
            Return Math.Round(Total, AppVar.Culcure.NumberFormat.CurrencyDecimalDigits)
        End Get
    End Property
    ''' <summary>
    ''' Buy invoices show InvoiceNo and the other types show InvoiceSerial. The date shown follows
    ''' MYDate.MiladiDate.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim TxtType As String = ""
        Select Case Type
            Case InvoiveTypeCST.Buy
                TxtType = My.Resources.InvoiceBuyTxt & InvoiceNo.ToString
            Case InvoiveTypeCST.FromBuy
                TxtType = My.Resources.InvoiceFromBuyTxt & InvoiceSerial.ToString
            Case InvoiveTypeCST.FromSell
                TxtType = My.Resources.InvoiceFromSellTxt & InvoiceSerial.ToString
            Case InvoiveTypeCST.Sell2
                TxtType = My.Resources.InvoiceSellTxt & InvoiceSerial.ToString
            Case InvoiveTypeCST.TransferIn
                TxtType = My.Resources.InvoiceTransferInTxt & InvoiceSerial.ToString
            Case InvoiveTypeCST.TransferOut
                TxtType = My.Resources.InvoiceTransferOutTxt & InvoiceSerial.ToString
        End Select
        Dim DateTxt As String
        If MYDate.MiladiDate = True Then
            DateTxt = Me.InvoiceMiladiDate.ToString("d")
        Else
            DateTxt = Me.InvoiceDate
        End If
        Return String.Format(My.Resources.InvoiceToStringFormat, TxtType, DateTxt, CustomerName, FK_AccountSysCode)
    End Function
    ''' <summary>
    ''' Deletes a stored invoice after interactive checks, in this order: warehouse counting, linked
    ''' inventory, distribution list, tax row, then the user's confirmation. Any refusal shows a
    ''' message and returns False. The document and invoice rows are removed in one transaction. Any
    ''' error is shown, and the function returns False.
    ''' </summary>
    Public Shared Function DeleteInvoice(ByVal SysCode As Integer, ByVal DetailCode As Integer) As Boolean
        Try
            DocumentCls.DontInformForDocDelete = True
            DontInformForInvoiceDocDelete = True
            Dim Old As New InvoiceCls(SysCode, DetailCode)
            ' Only a non-Movaghat invoice dated before an existing warehouse count is blocked.
            If WarehouseCountingCls.IsExistsAfterDate(Old.DateAndTime) And Old.Movaghat = False Then
                MyErrorMsgBox(My.Resources.InvoiceBeforeWarehouseCountingDeleteErr)
                Return False
            End If
            Dim Inventory As InventoryCls
            ' Sell, FromBuy and TransferOut invoices with a linked inventory are refused outright.
            ' For the other types the user must confirm, and the inventory is unlinked inside the
            ' transaction. Inventory stays Nothing when none is linked.
            If Old.InventorySerial <> 0 Then
                If Old.Type = InvoiceCls.InvoiveTypeCST.Sell2 Or Old.Type = InvoiceCls.InvoiveTypeCST.FromBuy Or Old.Type = InvoiceCls.InvoiveTypeCST.TransferOut Then
                    MyErrorMsgBox(My.Resources.DeleteInvoiceHasInventoryErr)
                    Return False
                End If
                Inventory = New InventoryCls(Old.InventorySerial)
                If MyMsgBox(My.Resources.InvoiceHasInventoryMsg & vbCrLf & Inventory.ToString, vbYesNo Or MsgBoxStyle.DefaultButton2 Or vbQuestion) <> vbYes Then Return False

            End If
            If Old.DistributionSerial <> 0 Then
                MyErrorMsgBox(String.Format(My.Resources.DeleteInvoiceHasDistributionListErr, Old.DistributionSerial))
                Return False
            End If

            If Old.MovadianId <> 0 Then
                MyErrorMsgBox(String.Format(My.Resources.Invoice_HasMovadianRowCanNotToDelete, Old.DistributionSerial))
                Return False
            End If
            If MyMsgBox(My.Resources.InvoiceDeleteWarningMsg & vbCrLf & Old.ToString, vbYesNo Or MsgBoxStyle.DefaultButton2 Or vbQuestion) = vbYes Then
                Dim cmd As New CustomCommand("")
                Try
                    cmd.BeginTrans()
                    If Inventory IsNot Nothing Then
                        Inventory.SetInvoiceSerialNull(cmd)
                    End If
                    ' With a document, the invoice is deleted only when the document deletion
                    ' reports True. Without one, it is deleted directly.
                    If Old.FK_DocsysCode > 0 Then
                        If DocTemplate.DeleteDocInvoice(0, Old.FK_DocsysCode, cmd) = True Then
                            Old.Delete(cmd)
                        End If
                    Else
                        Old.Delete(cmd)
                    End If
                    cmd.Commit()
                    ' Runs after the commit on its own command. Only Buy invoices refresh the last
                    ' purchase fee.
                    Old.UpdateBuyLastFee(Nothing)
                Catch ex As Exception
                    cmd.RollBack()
                    Throw ex
                Finally
                    cmd.Dispose()
                End Try
            End If
            Return True
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        Finally
            DocumentCls.DontInformForDocDelete = False
            DontInformForInvoiceDocDelete = False
        End Try
    End Function

    ''' <summary>
    ''' Converts Unix milliseconds from the UTC epoch into a timestamp string with milliseconds and
    ''' looks up the invoice whose SysDate equals it exactly. For example, 1500 gives a time ending
    ''' in :01.500. No time zone conversion is done. Returns 0 when nothing matches.
    ''' </summary>
    Public Shared Function GetSerialByUnixCreateDate(ByVal unix As Long) As Integer
        Dim dtDateTime As DateTime = New DateTime(1970, 1, 1, 0, 0, 0, 0, System.DateTimeKind.Utc)
        Dim strDate = dtDateTime.AddMilliseconds(unix).ToString("yyyy-MM-dd HH:mm:ss.fff", New System.Globalization.CultureInfo("en-US"))
        Dim syscode As Integer = 0
        Dim sqlcmd As New CustomCommand($"Select InvoiceSerialNo from InvoiceTbl where SysDate = '{strDate}' ", Nothing, CommandType.Text)
        Try
            If sqlcmd.Read Then
                syscode = sqlcmd.Field("InvoiceSerialNo", 0)
            End If
            Return syscode
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        Finally
            sqlcmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' These numbers are sent to the database and read back in GetInfo, so they must not be
    ''' renumbered. FromSell is 3 and FromBuy is 4 even though they are declared in the other order.
    ''' </summary>
    Public Enum InvoiveTypeCST
        Sell2 = 1
        Buy = 2
        FromBuy = 4
        FromSell = 3
        TransferOut = 5
        TransferIn = 6
    End Enum
    ''' <summary>
    ''' New invoices start at RegisterOrder. EditInvoiceStatus sends the value along with the
    ''' delivery and follow-up fields.
    ''' </summary>
    Public Enum InvoiveStatus
        RegisterOrder = 0
        ConfirmOrder = 1
        Preparation = 2
        SendOrder = 3
        DeliveredOrder = 4
        ReturnOrder = 5
    End Enum

End Class
