' Carries the remaining GhestIn items into the opening document when the close kind is DeleteDoc,
' then records a matching ghest row for each new detail line. Execute fills GhestRemain from the
' fiscal year object and builds one document detail row per item. CreateDocCls inserts those rows.
' The code then reads the inserted rows back by account and ArchiveName and sends one check row
' per line to a merge procedure. The item's sysCode written into ArchiveName is the only link
' between an inserted line and its item, so the read-back must come after the insert and before
' ClearArchiveNeme runs. The step then hands the same objects to its successor.
Imports PelvaVel

Public Class CreateGhestInDoc
    Inherits FiscalYearHandler

    ''' <summary>
    ''' Taken from fiscalYearObj.GhestInList in Execute. Both row builders and the lookup in
    ''' GetDataTableOfCheck read this list, so Execute must set it first.
    ''' </summary>
    Public GhestRemain As List(Of GhestIn)
    ''' <summary>
    ''' Set only in the DeleteDoc branch of Execute. GetDetailRow, GetDataTableOfDocRows and
    ''' AddRemainRow read its docCode, secondAccount and docDetailComment, so calling them while it
    ''' is Nothing throws NullReferenceException.
    ''' </summary>
    Public createDoc As CreateDocCls

    Public Sub New()
    End Sub

    Public Overrides Sub Execute(fiscalYearObj As FiscalYearCls, CMD As PelvaVel.MySqlServer.CustomCommand)
        GhestRemain = fiscalYearObj.GhestInList
        ' Work happens only when there is at least one item and the close kind is DeleteDoc;
        ' otherwise the step only forwards. And does not short-circuit, so both sides are
        ' evaluated.
        If GhestRemain.Any() And fiscalYearObj.CloseKind = FiscalYearCls.CloseKindEnum.DeleteDoc Then
            createDoc = New CreateDocCls(fiscalYearObj.AccountRemainList, fiscalYearObj.newYearInfo.Id, fiscalYearObj.projetId, fiscalYearObj.projectName, 1, fiscalYearObj.newYearInfo.Title, My.Resources.ObBankComment & fiscalYearObj.projectName, String.Format(My.Resources.FinancialYear_OpeninDetailComment, fiscalYearObj.newYearInfo.Title, fiscalYearObj.projectName), AppVar.GhestInMoeinCode, AppVar.ProfitAndLossSummaryAccountCode, "")
            ' The document code comes from the shared fiscal year object, so the detail rows, the
            ' read-back query and FinalDocCheck all refer to the same document.
            createDoc.docCode = fiscalYearObj.docCode
            ' Detail rows must be inserted before CreateGhestIn runs, because GetDetailRow finds
            ' them in DocDetailTbl. ClearArchiveNeme is called only after that lookup has
            ' finished.
            createDoc.CreateDocDetail(CMD, GetDataTableOfDocRows())
            CreateGhestIn(CMD)
            createDoc.ClearArchiveNeme(CMD)
        End If
        If successor IsNot Nothing Then
            successor.Execute(fiscalYearObj, CMD)
        End If
    End Sub

    Public Sub CreateGhestIn(currentCmd As MySqlServer.CustomCommand)
        ' Runs the merge procedure through a new command built on the caller's command, passing
        ' the whole check table as the single parameter Input.
        Dim CMD As New MySqlServer.CustomCommand("STPGhestIn_Update_Merge", , CommandType.StoredProcedure, currentCmd)
        Try
            CMD.Parameters("Input", GetDataTableOfCheck(currentCmd))
            CMD.Execute(True)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function GetDetailRow(currentCmd As MySqlServer.CustomCommand) As DataTable
        ' Picks the current document's rows posted to AppVar.GhestInMoeinCode that carry a
        ' non-empty ArchiveName, so a row like the one AddRemainRow builds, whose ArchiveName is
        ' empty, is left out.
        Dim CMD As New MySqlServer.CustomCommand("select Syscode,ArchiveName from DocDetailTbl where Fk_docSysCode=@docCode and (Fk_AccountId=@AccountId) and ArchiveName<>''", , CommandType.Text, currentCmd)
        Try
            CMD.Parameters("docCode", createDoc.docCode, "AccountId", AppVar.GhestInMoeinCode)
            Return CMD.Fill()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Function GetDataTableOfCheck(currentCmd As MySqlServer.CustomCommand) As DataTable
        Dim dt As DataTable = CreateTableCheck()
        Dim dr As DataTable = GetDetailRow(currentCmd)
        Dim i As Integer = 1

        Try
            Dim ghestDospuly As GhestIn
            Dim newRow As DataRow
            ' Builds one output row per row read back. For example, items with sysCode 7 and 9
            ' produce detail lines whose ArchiveName is 7 and 9, and each line is matched to its
            ' item here.
            For Each detailRow As DataRow In dr.Rows
                newRow = dt.NewRow()
                ' ArchiveName must convert to Int32 and equal the sysCode of an item in
                ' GhestRemain; Convert.ToInt32 throws on text that is not a number.
                ghestDospuly = GhestRemain.Where(Function(x) x.sysCode = Convert.ToInt32(detailRow("ArchiveName"))).FirstOrDefault()
                ' Syscode is left at 0 and FK_DocSysCode takes the inserted line's Syscode, which
                ' ties each new ghest row to its document line. PassDate, PassMiladiDate and
                ' Benefit are never set.
                newRow("Syscode") = 0
                newRow("SerialNo") = ghestDospuly.serialNo
                newRow("Comment") = ghestDospuly.ghestComment
                newRow("Date") = ghestDospuly.ghestDate
                newRow("FK_DocSysCode") = detailRow("Syscode")
                newRow("Belongto") = ghestDospuly.belongTo
                newRow("SMSsent") = False
                ' MiladiDate holds the ghest date converted by ShamsiToMiladi, while Date keeps
                ' the original string. The column is typed Date, so the converted value must be a
                ' date.
                newRow("MiladiDate") = LocalSets.MYDate.ShamsiToMiladi(ghestDospuly.ghestDate)
                dt.Rows.Add(newRow)
                i += 1
            Next
            Return dt
        Catch ex As Exception
            Throw
        End Try
    End Function

    Public Function GetDataTableOfDocRows() As DataTable
        Dim dt As DataTable = createDoc.CreateTableDocRow
        Dim rowNo As Integer = 1
        Try
            Dim newRow As DataRow
            ' Rows follow list order, and UserRowNo counts from 1. Each row is an AmmountIN-only
            ' line on the item's own account, and the item's sysCode is stored in ArchiveName so
            ' GetDataTableOfCheck can find the line again.
            For Each item As GhestIn In GhestRemain
                newRow = dt.NewRow
                newRow("Syscode") = 0
                newRow("Fk_docSysCode") = createDoc.docCode
                newRow("Fk_AccountSyscode") = item.accountSysCode
                newRow("AmmountIN") = item.amountIn
                newRow("AmmountOUT") = 0
                newRow("UserRowNo") = rowNo
                newRow("ArchiveName") = item.sysCode
                newRow("SndFk_AccountSyscode") = createDoc.secondAccount
                newRow("Comment") = createDoc.docDetailComment
                newRow("Cur1Amount") = item.cur1Amount
                newRow("Cur2Amount") = item.cur2Amount
                newRow("Cur3Amount") = item.cur3Amount
                newRow("Chek") = False
                newRow("FK_VisitorSysCode") = 0
                newRow("IsVisitorAutoDoc") = False
                newRow("IsUpdate") = True
                newRow("Fk_AccountId") = item.AccountId
                newRow("IsMoeinRow") = False
                newRow("MoreType") = 0
                dt.Rows.Add(newRow)
                rowNo += 1
            Next
            Return dt
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' Adds one row on AppVar.ProfitAndLossSummaryAccountCode whose AmmountIN is the sum over all
    ''' items; for items of 100 and 250 it carries 350. Its ArchiveName is empty, and the caller
    ''' chooses its rowNo.
    ''' </summary>
    Public Sub AddRemainRow(dt As DataTable, rowNo As Integer)
        Dim newRow As DataRow = dt.NewRow
        newRow("Syscode") = 0
        newRow("Fk_docSysCode") = createDoc.docCode
        newRow("Fk_AccountSyscode") = AppVar.ProfitAndLossSummaryAccountCode
        newRow("AmmountIN") = GhestRemain.Sum(Function(x) x.amountIn)
        newRow("AmmountOUT") = 0
        newRow("UserRowNo") = rowNo
        newRow("ArchiveName") = ""
        newRow("SndFk_AccountSyscode") = createDoc.secondAccount
        newRow("Comment") = createDoc.docDetailComment
        newRow("Cur1Amount") = 0
        newRow("Cur2Amount") = 0
        newRow("Cur3Amount") = 0
        newRow("Chek") = False
        newRow("FK_VisitorSysCode") = 0
        newRow("IsVisitorAutoDoc") = 0
        newRow("IsUpdate") = True
        newRow("Fk_AccountId") = AppVar.ProfitAndLossSummaryMoeinCode
        newRow("IsMoeinRow") = False
        newRow("MoreType") = 0
        dt.Rows.Add(newRow)
    End Sub

    ''' <summary>
    ''' Gives the schema of the table sent as Input to STPGhestIn_Update_Merge. Every column name
    ''' GetDataTableOfCheck writes must exist here; the last three columns are left unfilled.
    ''' </summary>
    Function CreateTableCheck() As DataTable
        Dim dtJ As New DataTable
        Dim Dc As DataColumn = New DataColumn("SysCode", GetType(Integer))
        dtJ.Columns.Add(Dc)
        Dc = New DataColumn("Comment", GetType(String))
        dtJ.Columns.Add(Dc)
        Dc = New DataColumn("Date", GetType(String))
        dtJ.Columns.Add(Dc)
        Dc = New DataColumn("FK_DocSysCode", GetType(Integer))
        dtJ.Columns.Add(Dc)
        Dc = New DataColumn("SerialNo", GetType(Integer))
        dtJ.Columns.Add(Dc)
        Dc = New DataColumn("Belongto", GetType(Integer))
        dtJ.Columns.Add(Dc)
        Dc = New DataColumn("SMSsent", GetType(Boolean))
        dtJ.Columns.Add(Dc)
        Dc = New DataColumn("MiladiDate", GetType(Date))
        dtJ.Columns.Add(Dc)

        Dc = New DataColumn("PassDate", GetType(String))
        dtJ.Columns.Add(Dc)
        Dc = New DataColumn("PassMiladiDate", GetType(Date))
        dtJ.Columns.Add(Dc)
        Dc = New DataColumn("Benefit", GetType(Decimal))
        dtJ.Columns.Add(Dc)
        Return dtJ
    End Function
End Class
