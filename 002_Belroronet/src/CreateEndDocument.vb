' Writes the closing voucher of the current fiscal year, but only for the NotDeleteDoc close kind.
' The year's account balances are copied with their signs flipped and saved as a type 3 voucher.
' Every row names the profit-and-loss summary account as its second account. Other close kinds
' write nothing here. In every case the successor handler, if any, runs next with the same
' command.
Imports System.Data.SqlClient
Imports CommonSqlServer
Imports BelroroSetting
Imports PelvaVel.MyObjects
Imports PelvaVel.MySqlServer

Public Class CreateEndDocument
    Inherits FiscalYearHandler
    Public accountList As List(Of AccountRemain)
    Dim docCode As Integer = 0
    Dim fiscalYear As FiscalYearCls
    Public createDoc As CreateDocCls
    Public Overrides Sub Execute(fiscalYearObj As FiscalYearCls, CMD As PelvaVel.MySqlServer.CustomCommand)
        If fiscalYearObj.CloseKind = FiscalYearCls.CloseKindEnum.NotDeleteDoc Then
            ' No offset row is added here. Save throws unless AccountRemainList already sums to
            ' zero. The voucher is dated with docDate, which the caller sets to the end of the year
            ' being closed.
            createDoc = New CreateDocCls(ReverseRemain(fiscalYearObj.AccountRemainList), AppVar.YearId, fiscalYearObj.projetId,
                                         fiscalYearObj.projectName, 3, AppVar.YearName,
                                         String.Format(My.Resources.FinancialYear_EndDocHeaderComment, AppVar.YearName),
                                         String.Format(My.Resources.FinancialYear_EndDocDetailComment, AppVar.YearName),
                                         0,
                                         AppVar.ProfitAndLossSummaryAccountCode,
                                         fiscalYearObj.docDate)
            ' An opening code of 0 makes DeleteOldDoc replace any earlier type 3 voucher for this
            ' year and project.
            createDoc.Save(CMD)
        End If
        If successor IsNot Nothing Then successor.Execute(fiscalYearObj, CMD)
    End Sub
    ''' <summary>
    ''' Copies each entry into a new list and negates only remain, leaving the input list untouched.
    ''' A balance of +800 becomes -800 and is posted as AmmountOUT 800. The copy is also kept in
    ''' accountList.
    ''' </summary>
    Public Function ReverseRemain(list As List(Of AccountRemain)) As List(Of AccountRemain)
        accountList = New List(Of AccountRemain)
        For Each reword In list
            accountList.Add(New AccountRemain With {.accountId = reword.accountId, .accountSysCode = reword.accountSysCode, .accountSysCodeUp = reword.accountSysCodeUp, .Cur1Amount = reword.Cur1Amount, .Cur2Amount = reword.Cur2Amount, .Cur3Amount = reword.Cur3Amount, .IsMoeinAccountTemp = reword.IsMoeinAccountTemp, .lastDate = reword.lastDate, .remain = -reword.remain})
        Next
        Return accountList
    End Function
End Class
