' Writes an opening document carrying the remaining balances of the cash account into the new
' fiscal year. Only rows of the old year's remain list whose accountId equals
' AppVar.CashAccoutCode and whose IsMoeinAccountTemp flag is False are used. Control then passes
' to the next handler in the chain.
Imports PelvaVel.MySqlServer

Public Class CreateCashDoc
    Inherits FiscalYearHandler
    Public cashRemain As List(Of AccountRemain)
    Public createDoc As CreateDocCls
    Public Overrides Sub Execute(ByVal fiscalYearObj As FiscalYearCls, ByVal CMD As CustomCommand)
        cashRemain = (From x In fiscalYearObj.AccountRemainList
                      Where x.accountId = AppVar.CashAccoutCode And
                      x.IsMoeinAccountTemp = False).ToList
        ' With no matching cash rows, no document is built and saved, but the successor still
        ' runs.
        If cashRemain.Any Then
            createDoc = New CreateDocCls(cashRemain, fiscalYearObj.newYearInfo.Id, fiscalYearObj.projetId, fiscalYearObj.projectName, 1, fiscalYearObj.newYearInfo.Title, My.Resources.ObBankComment & fiscalYearObj.projectName, String.Format(My.Resources.FinancialYear_OpeninDetailComment, fiscalYearObj.newYearInfo.Title, fiscalYearObj.projectName), AppVar.BankMoeinCode, AppVar.ProfitAndLossSummaryAccountCode, "")
            ' The balancing side is taken against the profit-and-loss summary account and moein
            ' codes before the document is saved with the shared command.
            createDoc.RemainRow(cashRemain, AppVar.ProfitAndLossSummaryAccountCode, AppVar.ProfitAndLossSummaryMoeinCode)
            createDoc.Save(CMD)
        End If
        If successor IsNot Nothing Then
            successor.Execute(fiscalYearObj, CMD)
        End If
    End Sub
End Class
