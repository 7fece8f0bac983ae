' Builds the opening voucher for creditor balances in a new fiscal year. GetList nets the closing
' year's receivable and payable entries per account and keeps only negative nets. Execute passes
' these to CreateDocCls, appends a balancing row on the profit-and-loss summary account, and
' saves. Whether or not a voucher is written, control then passes to the next handler with the
' same command.
Imports System.Data.SqlClient
Imports CommonSqlServer
Imports BelroroSetting
Imports PelvaVel.MyObjects
Imports PelvaVel.MySqlServer

Public Class CreateCreatorDoc
    Inherits FiscalYearHandler
    Public accountRemain As List(Of AccountRemain)
    Public createDoc As CreateDocCls
    Public Overrides Sub Execute(fiscalYearObj As FiscalYearCls, CMD As PelvaVel.MySqlServer.CustomCommand)
        GetList(fiscalYearObj.AccountRemainList)
        ' With no credit balances Save never runs, so any earlier creditor voucher for this year
        ' and project is left as it was.
        If accountRemain.Any Then
            createDoc = New CreateDocCls(accountRemain, fiscalYearObj.newYearInfo.Id, fiscalYearObj.projetId,
                                         fiscalYearObj.projectName, 1, fiscalYearObj.newYearInfo.Title,
                                         My.Resources.ObCreatorComment & fiscalYearObj.projectName,
                                         String.Format(My.Resources.FinancialYear_OpeninDetailComment, fiscalYearObj.newYearInfo.Title, fiscalYearObj.projectName),
                                         AppVar.PayableAccountMoeinCode,
                                         AppVar.ProfitAndLossSummaryAccountCode, "")

            ' RemainRow must run before Save. It appends the offset to accountRemain, the same
            ' list object createDoc holds, and Save throws unless that list sums to zero. Example:
            ' balances of -300 and -200 get an added +500 row.
            createDoc.RemainRow(accountRemain, AppVar.ProfitAndLossSummaryAccountCode, AppVar.ProfitAndLossSummaryMoeinCode)
            createDoc.Save(CMD)
        End If
        If successor IsNot Nothing Then successor.Execute(fiscalYearObj, CMD)
    End Sub
    Public Function GetList(list As List(Of AccountRemain)) As List(Of AccountRemain)
        ' An account with +100 receivable and -250 payable nets to -150, so it is kept and tagged
        ' with the payable code. Nets of zero or above are dropped.
        accountRemain =
        (From Mr In list Where (Mr.accountId = AppVar.ReceivableAccountMoeinCode Or Mr.accountId = AppVar.PayableAccountMoeinCode) And
                            (Not Mr.IsMoeinAccountTemp) And Mr.accountSysCodeUp = 1
            Group Mr By key = Mr.accountSysCode
            Into g = Group
            Select New AccountRemain With {.accountSysCode = key,
                                           .remain = g.Sum(Function(s) s.remain),
                                           .lastDate = g.Max(Function(x) x.lastDate),
                                           .Cur1Amount = g.Sum(Function(x) x.Cur1Amount),
                                           .Cur2Amount = g.Sum(Function(x) x.Cur2Amount),
                                           .Cur3Amount = g.Sum(Function(x) x.Cur3Amount),
                                           .IsMoeinAccountTemp = False,
                                           .accountSysCodeUp = 1,
                                           .accountId = AppVar.PayableAccountMoeinCode}).ToList.Where(Function(x) x.remain < 0).ToList
        Return accountRemain
    End Function
End Class
