' Creates the main opening accounting document of the new fiscal year from the final list of
' account remains held by the fiscal year object. Any earlier document is deleted, and then a
' header and its details are written through the shared command. The new document code is stored
' back on the fiscal year object, so it travels with that object to the later handlers.
' RemoveChecks reshapes the same list for receivable and payable rows.
Imports PelvaVel.MySqlServer

Public Class CreateMainDoc
    Inherits FiscalYearHandler
    Public list As List(Of AccountRemain)
    Public createDoc As CreateDocCls
    Public Overrides Sub Execute(ByVal fiscalYearObj As FiscalYearCls, ByVal CMD As CustomCommand)
        If fiscalYearObj.CloseKind = FiscalYearCls.CloseKindEnum.DeleteDoc Then
            list = fiscalYearObj.GetFinalListForOpeningDoc
        Else
            list = fiscalYearObj.GetFinalListForOpeningDoc
        End If

        ' An empty list skips the document entirely and leaves fiscalYearObj.docCode as it was.
        If list.Any Then
            createDoc = New CreateDocCls(list, fiscalYearObj.newYearInfo.Id, fiscalYearObj.projetId, fiscalYearObj.projectName, 1, fiscalYearObj.newYearInfo.Title, String.Format(My.Resources.FinancialYear_OpeninDetailComment, fiscalYearObj.newYearInfo.Title, fiscalYearObj.projectName), String.Format(My.Resources.FinancialYear_OpeninDetailComment, fiscalYearObj.newYearInfo.Title, fiscalYearObj.projectName), 0, AppVar.ProfitAndLossSummaryAccountCode, fiscalYearObj.newYearInfo.StartDateShamsi)

            ' The old document is removed before the header is created, and the header is created
            ' before its detail rows.
            createDoc.DeleteOldDoc(CMD)
            createDoc.CreateDocHeader(CMD)
            createDoc.CreateDocDetail(CMD)

            fiscalYearObj.docCode = createDoc.docCode
        End If
        If successor IsNot Nothing Then
            successor.Execute(fiscalYearObj, CMD)
        End If
    End Sub
    ''' <summary>
    ''' Relies on list having been filled by Execute; until then list is Nothing.
    ''' </summary>
    Public Sub RemoveChecks()
        Dim notCheckRemain = (From x In list
                              Where (x.accountId = AppVar.ReceivableAccountMoeinCode Or x.accountId = AppVar.PayableAccountMoeinCode) And
                               x.IsMoeinAccountTemp = False And
                               x.accountSysCodeUp = 1).ToList
        ' Rows are summed per accountSysCode. For example, remains of 300 and -100 on one code
        ' give a group remain of 200, and because that is positive its accountId becomes the
        ' receivable moein code.
        Dim checksGrouped = (From x In list
                             Where (x.accountId = AppVar.ReceivableAccountMoeinCode Or x.accountId = AppVar.PayableAccountMoeinCode) And
                              x.IsMoeinAccountTemp = False And
                              x.accountSysCodeUp = 1 Group By x.accountSysCode
                             Into Group Select New AccountRemain With {
                             .accountSysCode = accountSysCode,
                             .remain = Group.Sum(Function(s) s.remain),
                             .lastDate = Group.Max(Function(x) x.lastDate),
                             .Cur1Amount = Group.Sum(Function(x) x.Cur1Amount),
                             .Cur2Amount = Group.Sum(Function(x) x.Cur2Amount),
                             .Cur3Amount = Group.Sum(Function(x) x.Cur3Amount),
                             .IsMoeinAccountTemp = False,
                             .accountSysCodeUp = 1,
                             .accountId = IIf(.remain > 0, AppVar.ReceivableAccountMoeinCode, AppVar.PayableAccountMoeinCode)}).ToList

        ' Only groups with a positive total are kept, so groups summing to zero or less are
        ' dropped once the original rows are removed.
        Dim checksMining = (From x In checksGrouped Where x.remain > 0).ToList
        ' The rows removed here are the same objects taken from list, so they are removed by
        ' reference.
        For Each s In notCheckRemain
            list.Remove(s)
        Next
        list.AddRange(checksMining)
    End Sub
End Class
