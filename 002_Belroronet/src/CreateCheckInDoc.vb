' Carries still-open checks from CheckInList into the new fiscal year's document when the year is
' closed in DeleteDoc mode. Execute writes one detail row per check through CreateDocCls, and each
' row carries its check's sysCode in ArchiveName. GetDetailRow then reads the saved rows back, and
' GetDataTableOfCheck pairs each one with its check through that tag. CreateCheckIn sends the
' paired rows to a merge stored procedure. All steps share the passed command and the CheckRemain
' and createDoc fields, and control then passes to the next handler in the chain.
Option Compare Text
Imports PelvaVel.LocalSets

Public Class CreateCheckInDoc
    Inherits FiscalYearHandler

    ''' <summary>
    ''' The checks being carried over; both the document rows and the check rows are built from this
    ''' list.
    ''' </summary>
    Public CheckRemain As List(Of CheckIn)
    ''' <summary>
    ''' Set up in Execute; the other methods read its docCode, secondAccount and docDetailComment,
    ''' so they need Execute to have run first.
    ''' </summary>
    Public createDoc As CreateDocCls
    ''' <summary>
    ''' The document work runs only when at least one check exists and the close kind is DeleteDoc.
    ''' The successor is called in every case, with the same fiscal-year object and command.
    ''' </summary>
    Public Overrides Sub Execute(fiscalYearObj As FiscalYearCls, ByVal CMD As PelvaVel.MySqlServer.CustomCommand)

        Me.CheckRemain = fiscalYearObj.CheckInList
        If Me.CheckRemain.Any() = True And fiscalYearObj.CloseKind = FiscalYearCls.CloseKindEnum.DeleteDoc Then
            Me.createDoc = New CreateDocCls(fiscalYearObj.AccountRemainList, fiscalYearObj.newYearInfo.Id, fiscalYearObj.projetId, fiscalYearObj.projectName, 1, fiscalYearObj.newYearInfo.Title, My.Resources.ObBankComment & fiscalYearObj.projectName, String.Format(My.Resources.FinancialYear_OpeninDetailComment, fiscalYearObj.newYearInfo.Title, fiscalYearObj.projectName), AppVar.CheckInMoeinCode, AppVar.ProfitAndLossSummaryAccountCode)
            ' The document code is taken from the fiscal-year object, so the rows go into that
            ' document; GetDetailRow later queries by this same code.
            Me.createDoc.docCode = fiscalYearObj.docCode
            Me.createDoc.CreateDocDetail(CMD, GetDataTableOfDocRows)
            ' Must follow CreateDocDetail, because it reads back the rows just written to get
            ' their Syscode values. It must also precede ClearArchiveNeme, while the ArchiveName
            ' values it matches on are still in place.
            CreateCheckIn(CMD)
            Me.createDoc.ClearArchiveNeme(CMD)
        End If

        If Me.successor IsNot Nothing Then Me.successor.Execute(fiscalYearObj, CMD)

    End Sub
    ''' <summary>
    ''' Sends the check table as the single Input parameter of STPCheckIn_Update_Merge.
    ''' </summary>
    Public Sub CreateCheckIn(ByVal currentCmd As PelvaVel.MySqlServer.CustomCommand)
        Dim cmd = New PelvaVel.MySqlServer.CustomCommand("STPCheckIn_Update_Merge", Nothing, CommandType.StoredProcedure, currentCmd)
        Try
            cmd.Parameters("Input", Me.GetDataTableOfCheck(currentCmd))
            cmd.Execute()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Reads this document's detail rows on either of the two check accounts whose ArchiveName is
    ''' not empty, so rows not tagged with a check are left out.
    ''' </summary>
    Public Function GetDetailRow(currentCmd As PelvaVel.MySqlServer.CustomCommand) As DataTable
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand("select Syscode,ArchiveName from DocDetailTbl where Fk_docSysCode=@docCode and (Fk_AccountId=@AccountId or Fk_AccountId=@behesabAccountId) and ArchiveName<>''", Nothing, CommandType.Text, currentCmd)
        Try
            cmd.Parameters("docCode", Me.createDoc.docCode, "AccountId", AppVar.CheckInMoeinCode, "behesabAccountId", AppVar.CheckIn_InBankMoeinCode)
            Return cmd.Fill
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Builds one check row per tagged detail row by converting ArchiveName to an integer and
    ''' matching it to a check's sysCode. For example, detail Syscode 900 with ArchiveName "15"
    ''' gives check 15's data with FK_DocSysCode 900. Each tag must match a check in CheckRemain, or
    ''' checkInfo is Nothing and the field reads throw.
    ''' </summary>
    Public Function GetDataTableOfCheck(currentCmd As PelvaVel.MySqlServer.CustomCommand) As DataTable
        Dim dt = Me.CreateTableCheck()
        Dim detailRow = Me.GetDetailRow(currentCmd)
        Dim rowNo As Integer = 1
        Try
            For Each r As DataRow In detailRow.Rows
                Dim dr As DataRow
                dr = dt.NewRow
                Dim checkInfo = CheckRemain.Where(Function(x) x.sysCode = Convert.ToInt32(r("ArchiveName"))).FirstOrDefault
                dr("SerialNo") = checkInfo.serialNo
                dr("Comment") = checkInfo.checkComment
                dr("ACCNo") = checkInfo.accNo
                dr("CheckDate") = checkInfo.checkDate
                dr("BankName") = checkInfo.bankName
                dr("FK_DocSysCode") = r("Syscode")
                ' A zero code is sent as DBNull, as are StatusID and FK_SayadiInquiryStatus below.
                dr("BankAccountCode") = IIf(checkInfo.bankAccountCode = 0, DBNull.Value, checkInfo.bankAccountCode)
                dr("Belongto") = checkInfo.belongTo
                dr("BeHesabDate") = checkInfo.beHesabDate
                dr("SMSsent") = checkInfo.smsSent
                dr("IsReject") = checkInfo.isReject
                ' Dates are held as Shamsi strings, and the Miladi columns take the converted
                ' DateTime. CheckDate is always converted, while the optional dates below become
                ' DBNull when they are blank after trimming.
                dr("CheckMiladiDate") = MYDate.ShamsiToMiladi(checkInfo.checkDate)
                dr("BeHesabMiladiDate") = IIf(checkInfo.beHesabDate.Trim <> "", MYDate.ShamsiToMiladi(checkInfo.beHesabDate), DBNull.Value)
                dr("SayadiCode") = checkInfo.sayadiCode
                dr("IsTransferred") = checkInfo.isTransferred
                dr("FK_SayadiInquiryStatus") = IIf(checkInfo.sayadiInquiryStatus = 0, DBNull.Value, checkInfo.sayadiInquiryStatus)
                dr("RejectDate") = checkInfo.rejectDate
                dr("RejectMiladiDate") = IIf(checkInfo.rejectDate.Trim <> "", MYDate.ShamsiToMiladi(checkInfo.rejectDate), DBNull.Value)
                dr("PassDate") = checkInfo.passDate
                dr("PassMiladiDate") = IIf(checkInfo.passDate.Trim <> "", MYDate.ShamsiToMiladi(checkInfo.passDate), DBNull.Value)
                ' LastDocDetail, LastDocCode and BehesabDocCode are always sent as DBNull.
                dr("LastDocDetail") = DBNull.Value
                dr("StatusID") = IIf(checkInfo.statusId = 0, DBNull.Value, checkInfo.statusId)
                dr("ToAccountSysCode") = checkInfo.toAccountSysCode
                dr("LastDocCode") = DBNull.Value
                dr("BehesabDocCode") = DBNull.Value
                dt.Rows.Add(dr)
                rowNo += 1
            Next
            Return dt
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Builds one debit row per check: AmmountIN carries the check amount, UserRowNo counts from 1
    ''' in list order, and ArchiveName holds the check's sysCode so the saved row can be matched
    ''' back later.
    ''' </summary>
    Public Function GetDataTableOfDocRows() As DataTable
        Dim dt = Me.createDoc.CreateTableDocRow()
        Dim rowNo As Integer = 1
        Try
            For Each c In CheckRemain
                Dim dr As DataRow
                dr = dt.NewRow
                dr("Syscode") = 0
                dr("Fk_docSysCode") = Me.createDoc.docCode
                dr("Fk_AccountSyscode") = c.accountSysCode
                dr("AmmountIN") = c.amountIn
                dr("AmmountOUT") = 0
                dr("UserRowNo") = rowNo
                dr("ArchiveName") = c.sysCode
                dr("SndFk_AccountSyscode") = Me.createDoc.secondAccount
                dr("Comment") = Me.createDoc.docDetailComment
                dr("Cur1Amount") = c.cur1Amount
                dr("Cur2Amount") = c.cur2Amount
                dr("Cur3Amount") = c.cur3Amount
                dr("Chek") = False
                dr("FK_VisitorSysCode") = 0
                dr("IsVisitorAutoDoc") = False
                dr("IsUpdate") = True
                dr("Fk_AccountId") = c.AccountId
                dr("IsMoeinRow") = False
                dr("MoreType") = 0
                dt.Rows.Add(dr)
                rowNo += 1
            Next
            Return dt
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Adds a balancing row on the profit and loss summary account whose AmmountIN is the total of
    ''' all amountIn values; checks of 100 and 250 give 350. Its empty ArchiveName keeps it out of
    ''' GetDetailRow's result.
    ''' </summary>
    Public Sub AddRemainRow(dt As DataTable, rowNo As Integer)
        Dim dr = dt.NewRow
        dr("Syscode") = 0
        dr("Fk_docSysCode") = Me.createDoc.docCode
        dr("Fk_AccountSyscode") = AppVar.ProfitAndLossSummaryAccountCode
        dr("AmmountIN") = Me.CheckRemain.Sum(Function(x) x.amountIn)
        dr("AmmountOUT") = 0
        dr("UserRowNo") = rowNo
        dr("ArchiveName") = ""
        dr("SndFk_AccountSyscode") = Me.createDoc.secondAccount
        dr("Comment") = Me.createDoc.docDetailComment
        dr("Cur1Amount") = 0
        dr("Cur2Amount") = 0
        dr("Cur3Amount") = 0
        dr("Chek") = False
        dr("FK_VisitorSysCode") = 0
        dr("IsVisitorAutoDoc") = 0
        dr("IsUpdate") = True
        dr("Fk_AccountId") = AppVar.ProfitAndLossSummaryMoeinCode
        dr("IsMoeinRow") = False
        dr("MoreType") = 0
        dt.Rows.Add(dr)
    End Sub

    ''' <summary>
    ''' Column layout of the Input table. It must contain every column that GetDataTableOfCheck
    ''' fills, because setting a DataRow field by a name the table lacks throws.
    ''' </summary>
    Public Function CreateTableCheck() As DataTable
        Dim dt As New DataTable
        Dim col As DataColumn

        col = New DataColumn("SerialNo", GetType(Long))
        dt.Columns.Add(col)
        col = New DataColumn("Comment", GetType(String))
        dt.Columns.Add(col)
        col = New DataColumn("ACCNo", GetType(String))
        dt.Columns.Add(col)
        col = New DataColumn("CheckDate", GetType(String))
        dt.Columns.Add(col)
        col = New DataColumn("BankName", GetType(String))
        dt.Columns.Add(col)
        col = New DataColumn("FK_DocSysCode", GetType(Integer))
        dt.Columns.Add(col)
        col = New DataColumn("BankAccountCode", GetType(Integer))
        dt.Columns.Add(col)
        col = New DataColumn("Belongto", GetType(Integer))
        dt.Columns.Add(col)
        col = New DataColumn("BeHesabDate", GetType(String))
        dt.Columns.Add(col)
        col = New DataColumn("SMSsent", GetType(Boolean))
        dt.Columns.Add(col)
        col = New DataColumn("IsReject", GetType(Boolean))
        dt.Columns.Add(col)
        col = New DataColumn("CheckMiladiDate", GetType(DateTime))
        dt.Columns.Add(col)
        col = New DataColumn("BeHesabMiladiDate", GetType(DateTime))
        dt.Columns.Add(col)
        col = New DataColumn("SayadiCode", GetType(String))
        dt.Columns.Add(col)
        col = New DataColumn("IsTransferred", GetType(Boolean))
        dt.Columns.Add(col)
        col = New DataColumn("FK_SayadiInquiryStatus", GetType(Integer))
        dt.Columns.Add(col)
        col = New DataColumn("RejectDate", GetType(String))
        dt.Columns.Add(col)
        col = New DataColumn("RejectMiladiDate", GetType(DateTime))
        dt.Columns.Add(col)
        col = New DataColumn("PassDate", GetType(String))
        dt.Columns.Add(col)
        col = New DataColumn("PassMiladiDate", GetType(DateTime))
        dt.Columns.Add(col)
        col = New DataColumn("LastDocDetail", GetType(Integer))
        dt.Columns.Add(col)
        col = New DataColumn("StatusID", GetType(Integer))
        dt.Columns.Add(col)
        col = New DataColumn("ToAccountSysCode", GetType(Integer))
        dt.Columns.Add(col)
        col = New DataColumn("LastDocCode", GetType(Integer))
        dt.Columns.Add(col)
        col = New DataColumn("BehesabDocCode", GetType(Integer))
        dt.Columns.Add(col)
        Return dt
    End Function
End Class
