' Carries still-open checks from CheckOutList into the new fiscal year's document when the year is
' closed in DeleteDoc mode. Execute writes one credit detail row per check, tagged with the
' check's sysCode in ArchiveName. GetDetailRow reads those rows back, and GetDataTableOfCheck
' pairs each one with its check. CreateCheckOut then merges the result through
' STPCheckOut_Update_Merge before ClearArchiveNeme is called. The successor handler runs
' afterwards whether or not any document work was done.
Imports PelvaVel.LocalSets

Public Class CreateCheckOutDoc
    Inherits FiscalYearHandler

    ''' <summary>
    ''' The checks being carried over; both the document rows and the check rows come from this
    ''' list.
    ''' </summary>
    Public CheckRemain As List(Of CheckOut)
    Public createDoc As CreateDocCls
    Public Overrides Sub Execute(fiscalYearObj As FiscalYearCls, ByVal CMD As PelvaVel.MySqlServer.CustomCommand)

        Me.CheckRemain = fiscalYearObj.CheckOutList
        If Me.CheckRemain.Any() = True And fiscalYearObj.CloseKind = FiscalYearCls.CloseKindEnum.DeleteDoc Then
            Me.createDoc = New CreateDocCls(fiscalYearObj.AccountRemainList, fiscalYearObj.newYearInfo.Id, fiscalYearObj.projetId, fiscalYearObj.projectName, 1, fiscalYearObj.newYearInfo.Title, My.Resources.ObBankComment & fiscalYearObj.projectName, String.Format(My.Resources.FinancialYear_OpeninDetailComment, fiscalYearObj.newYearInfo.Title, fiscalYearObj.projectName), AppVar.CheckOutMoeinCode, AppVar.ProfitAndLossSummaryAccountCode)
            Me.createDoc.docCode = fiscalYearObj.docCode
            Me.createDoc.CreateDocDetail(CMD, GetDataTableOfDocRows)
            ' Runs between CreateDocDetail and ClearArchiveNeme, because the matching needs the
            ' rows already saved and their ArchiveName values still present.
            CreateCheckOut(CMD)
            Me.createDoc.ClearArchiveNeme(CMD)
        End If

        If Me.successor IsNot Nothing Then Me.successor.Execute(fiscalYearObj, CMD)

    End Sub
    Public Sub CreateCheckOut(ByVal currentCmd As PelvaVel.MySqlServer.CustomCommand)
        Dim cmd = New PelvaVel.MySqlServer.CustomCommand("STPCheckOut_Update_Merge", Nothing, CommandType.StoredProcedure, currentCmd)
        Try
            cmd.Parameters("Input", Me.GetDataTableOfCheck(currentCmd))
            cmd.Execute()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Only rows on CheckOutMoeinCode are read, and untagged rows are excluded by the
    ''' empty-ArchiveName test.
    ''' </summary>
    Public Function GetDetailRow(currentCmd As PelvaVel.MySqlServer.CustomCommand) As DataTable
        Dim cmd As New PelvaVel.MySqlServer.CustomCommand("select Syscode,ArchiveName from DocDetailTbl where Fk_docSysCode=@docCode and Fk_AccountId=@AccountId and ArchiveName<>''", Nothing, CommandType.Text, currentCmd)
        Try
            cmd.Parameters("docCode", Me.createDoc.docCode, "AccountId", AppVar.CheckOutMoeinCode)
            Return cmd.Fill
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Pairs each tagged detail row with the check whose sysCode equals the integer in ArchiveName;
    ''' a tag with no matching check leaves checkInfo Nothing, and the field reads throw. CheckDate
    ''' is always converted to Miladi, so it must hold a convertible Shamsi date.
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
                dr("FK_BankAccount") = checkInfo.bankAccount
                dr("CheckDate") = checkInfo.checkDate
                dr("FK_DocSysCode") = r("Syscode")
                dr("Belongto") = checkInfo.belongTo
                dr("CheckMiladiDate") = MYDate.ShamsiToMiladi(checkInfo.checkDate)
                dt.Rows.Add(dr)
                rowNo += 1
            Next
            Return dt
        Catch ex As Exception
            Throw
        End Try
    End Function

    ''' <summary>
    ''' The amount sits in AmmountOUT with AmmountIN set to 0, which makes every check row a credit.
    ''' ArchiveName again carries the check's sysCode so each row can be matched back.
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
                dr("AmmountIN") = 0
                dr("AmmountOUT") = c.amountOut
                dr("UserRowNo") = rowNo
                dr("ArchiveName") = c.sysCode
                dr("SndFk_AccountSyscode") = Me.createDoc.secondAccount
                dr("Comment") = Me.createDoc.docDetailComment
                dr("Cur1Amount") = c.cur1Amount
                dr("Cur2Amount") = c.cur2Amount
                dr("Cur3Amount") = c.cur3Amount
                dr("Chek") = False
                dr("FK_VisitorSysCode") = 0
                dr("IsVisitorAutoDoc") = 0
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
    ''' Balancing row on the profit and loss summary account: the total of amountOut goes into
    ''' AmmountIN, the side opposite the check rows, so checks of 40 and 60 give a 100 debit. Its
    ''' empty ArchiveName keeps it out of GetDetailRow.
    ''' </summary>
    Public Sub AddRemainRow(dt As DataTable, rowNo As Integer)
        Dim dr = dt.NewRow
        dr("Syscode") = 0
        dr("Fk_docSysCode") = Me.createDoc.docCode
        dr("Fk_AccountSyscode") = AppVar.ProfitAndLossSummaryAccountCode
        dr("AmmountIN") = Me.CheckRemain.Sum(Function(x) x.amountOut)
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
    ''' Column set of the Input table. It must contain every column that GetDataTableOfCheck
    ''' assigns, because an unknown column name throws.
    ''' </summary>
    Public Function CreateTableCheck() As DataTable
        Dim dt As New DataTable
        Dim col As DataColumn

        col = New DataColumn("SerialNo", GetType(Long))
        dt.Columns.Add(col)
        col = New DataColumn("Comment", GetType(String))
        dt.Columns.Add(col)
        col = New DataColumn("FK_BankAccount", GetType(Integer))
        dt.Columns.Add(col)
        col = New DataColumn("CheckDate", GetType(String))
        dt.Columns.Add(col)
        col = New DataColumn("FK_DocSysCode", GetType(Integer))
        dt.Columns.Add(col)
        col = New DataColumn("Belongto", GetType(Integer))
        dt.Columns.Add(col)
        col = New DataColumn("CheckMiladiDate", GetType(DateTime))
        dt.Columns.Add(col)
        Return dt
    End Function
End Class
