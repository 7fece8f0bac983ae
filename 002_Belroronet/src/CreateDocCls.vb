' Writes one accounting voucher, made of a header plus detail rows, from a list of per-account
' balances. The constructor only stores its inputs. Save checks that the balances sum to zero,
' then deletes any voucher with the same year, type, project and opening code. Next it creates the
' header to obtain docCode, and finally sends every balance as a row table to a merge procedure.
' Because the detail rows carry docCode, the header must exist before the detail table is built.
' Callers use RemainRow to make the list balance beforehand.
Imports System.Data.SqlClient
Imports CommonSqlServer
Imports BelroroSetting
Imports PelvaVel.MyObjects
Imports PelvaVel.MySqlServer

Public Class CreateDocCls
    Public accountList As List(Of AccountRemain)
    Public yearId As Integer
    Public projectId As Integer
    Public projectName As String
    Public typeId As Integer
    Public yearName As String
    Public docComment As String
    Public docDetailComment As String
    Public docCode As Integer
    ''' <summary>
    ''' DeleteOldDoc compares this against ISNULL(OpeningMoeinCode,0), so a value of zero also
    ''' matches vouchers whose column is null.
    ''' </summary>
    Public openingMoeinCode As Integer = 0
    Public secondAccount As Integer
    Public docDate As String = ""

    Public Sub New(accounts As List(Of AccountRemain), yearId As Integer, projectId As Integer, projectName As String, typeId As Integer, yearName As String, docComment As String, docDetailComment As String, openingMoeinCode As Integer, secondAccount As Integer, Optional docDate As String = "")
        ' The list is held by reference, so rows a caller adds later, as RemainRow does, are
        ' included when Save runs.
        accountList = accounts
        Me.yearId = yearId
        Me.projectId = projectId
        Me.projectName = projectName
        Me.typeId = typeId
        Me.yearName = yearName
        Me.docComment = docComment
        Me.docDetailComment = docDetailComment
        Me.openingMoeinCode = openingMoeinCode
        Me.secondAccount = secondAccount
        Me.docDate = docDate
    End Sub
    Public Sub Save(currentCmd As CustomCommand)
        ' This is an exact test: balances of +500 and -499 throw before anything is deleted or
        ' written.
        Dim remain = accountList.Sum(Function(x) x.remain)
        If remain <> 0 Then
            Throw New CustomException(My.Resources.DocRemainNotZeroException)
        End If
        ' Deleting first makes a repeated run replace the earlier voucher for the same key rather
        ' than add a second one.
        DeleteOldDoc(currentCmd)
        CreateDocHeader(currentCmd)
        CreateDocDetail(currentCmd)
    End Sub
    Public Sub DeleteOldDoc(currentCmd As CustomCommand)
        ' Because of ISNULL on the project column, a projectId of 0 also matches vouchers stored
        ' with no project.
        Dim cmd = New CustomCommand("delete DocTbl where Fk_YearId=@YearId and Fk_TypeID=@typeId and ISNULL(Fk_ProjectID,0)=@projectId and ISNULL(OpeningMoeinCode,0)=@OpeningMoeinCode ", Nothing, CommandType.Text, currentCmd, False, False, 0)
        Try
            cmd.Parameters("YearId", yearId, "typeId", typeId, "projectId", projectId, "OpeningMoeinCode", openingMoeinCode)
            cmd.Execute(False)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub CreateDocHeader(currentCmd As CustomCommand)
        Dim cmd = New CustomCommand("STPCreateDocHeader", Nothing, CommandType.StoredProcedure, currentCmd, False, False, 0)
        Try
            cmd.Parameters("@DocDate", docDate, "@DocUser", AppVar.CurrentUser.UID, "@Comment", docComment,
                           "@StrCode", "", "@NumCode", 0, "@CurBaseRate1", 1, "@CurBaseRate2", 1,
                           "@CurBaseRate3", 1, "@CurRate1Part2", 1, "@CurRate2Part2", 1, "@CurRate3Part2", 1,
                           "@ProjectID", projectId, "@Type", typeId, "@IsTemp", False, "@OpeningMoeinCode", openingMoeinCode, "@YearId", yearId)
            ' The procedure's return value becomes the new voucher's code. GetDataTableOfDocRows,
            ' both CreateDocDetail overloads and ClearArchiveNeme use docCode, so they depend on
            ' this step having run.
            cmd.Parameter("DocCode", 0, ParameterDirection.ReturnValue)
            cmd.Execute(True)
            docCode = CInt(cmd.Parameter("DocCode"))
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub CreateDocDetail(currentCmd As CustomCommand)
        Dim cmd = New CustomCommand("CloseFiscalYear_DocDetail_Update_Merge", Nothing, CommandType.StoredProcedure, currentCmd, False, False, 0)
        Try
            cmd.Parameters("Input", GetDataTableOfDocRows(), "DocCode", docCode)
            cmd.Execute(True)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Sends a caller-supplied table in place of the one built from accountList, under the current
    ''' docCode, so CreateDocHeader has to have run first.
    ''' </summary>
    Public Sub CreateDocDetail(currentCmd As CustomCommand, input As DataTable)
        Dim cmd = New CustomCommand("CloseFiscalYear_DocDetail_Update_Merge", Nothing, CommandType.StoredProcedure, currentCmd, False, False, 0)
        Try
            cmd.Parameters("Input", input, "DocCode", docCode)
            cmd.Execute(True)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub ClearArchiveNeme(currentCmd As CustomCommand)
        ' Blanks ArchiveName on the current voucher's detail rows. If docCode is still 0, it
        ' targets rows whose Fk_docSysCode is 0.
        Dim cmd = New CustomCommand("update DocDetailTbl set ArchiveName='' where Fk_docSysCode=@docCode", Nothing, CommandType.Text, currentCmd, False, False, 0)
        Try
            cmd.Parameters("docCode", docCode)
            cmd.Execute(False)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Returns an empty table whose column names and types are the ones GetDataTableOfDocRows fills
    ''' and sends as Input.
    ''' </summary>
    Public Function CreateTableDocRow() As DataTable
        Dim dt As New DataTable
        Dim dc As DataColumn
        dc = New DataColumn("Syscode", GetType(Integer))
        dt.Columns.Add(dc)
        dc = New DataColumn("Fk_docSysCode", GetType(Integer))
        dt.Columns.Add(dc)
        dc = New DataColumn("Fk_AccountSyscode", GetType(Integer))
        dt.Columns.Add(dc)
        dc = New DataColumn("AmmountIN", GetType(Decimal))
        dt.Columns.Add(dc)
        dc = New DataColumn("AmmountOUT", GetType(Decimal))
        dt.Columns.Add(dc)
        dc = New DataColumn("UserRowNo", GetType(Integer))
        dt.Columns.Add(dc)
        dc = New DataColumn("ArchiveName", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("SndFk_AccountSyscode", GetType(Integer))
        dt.Columns.Add(dc)
        dc = New DataColumn("Comment", GetType(String))
        dt.Columns.Add(dc)
        dc = New DataColumn("Cur1Amount", GetType(Decimal))
        dt.Columns.Add(dc)
        dc = New DataColumn("Cur2Amount", GetType(Decimal))
        dt.Columns.Add(dc)
        dc = New DataColumn("Cur3Amount", GetType(Decimal))
        dt.Columns.Add(dc)
        dc = New DataColumn("Chek", GetType(Boolean))
        dt.Columns.Add(dc)
        dc = New DataColumn("FK_VisitorSysCode", GetType(Integer))
        dt.Columns.Add(dc)
        dc = New DataColumn("IsVisitorAutoDoc", GetType(Boolean))
        dt.Columns.Add(dc)
        dc = New DataColumn("IsUpdate", GetType(Boolean))
        dt.Columns.Add(dc)
        dc = New DataColumn("Fk_AccountId", GetType(Integer))
        dt.Columns.Add(dc)
        dc = New DataColumn("IsMoeinRow", GetType(Boolean))
        dt.Columns.Add(dc)
        dc = New DataColumn("MoreType", GetType(Integer))
        dt.Columns.Add(dc)
        Return dt
    End Function

    Private Function GetDataTableOfDocRows() As DataTable
        Dim result = CreateTableDocRow()
        Dim userRowNo = 1
        Try
            For Each acc In accountList
                Dim newRow = result.NewRow
                newRow("Syscode") = 0
                newRow("Fk_docSysCode") = docCode
                newRow("Fk_AccountSyscode") = acc.accountSysCode
                ' The sign of remain picks the side. A remain of -120 becomes AmmountIN 0 and
                ' AmmountOUT 120, while +80 becomes AmmountIN 80 and AmmountOUT 0.
                newRow("AmmountIN") = IIf(acc.remain > 0, acc.remain, 0)
                newRow("AmmountOUT") = IIf(acc.remain < 0, -acc.remain, 0)
                ' Rows are numbered from 1 in list order, so an offset appended by RemainRow comes
                ' last.
                newRow("UserRowNo") = userRowNo
                newRow("ArchiveName") = ""
                newRow("SndFk_AccountSyscode") = secondAccount
                ' For the RemainRow offset row, lastDate is an empty string, and that empty value
                ' is what gets formatted here.
                newRow("Comment") = docDetailComment & "-" & String.Format(My.Resources.FinancialYear_LastDateComment, acc.lastDate)
                newRow("Cur1Amount") = acc.Cur1Amount
                newRow("Cur2Amount") = acc.Cur2Amount
                newRow("Cur3Amount") = acc.Cur3Amount
                newRow("Chek") = False
                newRow("FK_VisitorSysCode") = 0
                newRow("IsVisitorAutoDoc") = 0
                newRow("IsUpdate") = True
                newRow("Fk_AccountId") = acc.accountId
                newRow("IsMoeinRow") = False
                newRow("MoreType") = 0
                result.Rows.Add(newRow)
                userRowNo += 1
            Next
            Return result
        Catch ex As Exception
            Throw
        End Try
    End Function
    ''' <summary>
    ''' Appends one row on the given account carrying the negated sum of the list, so the list then
    ''' totals zero. Example: balances of -300 and -200 add a +500 row with zero currency amounts.
    ''' The caller's list is changed in place, so a second call adds a zero row.
    ''' </summary>
    Public Sub RemainRow(list As List(Of AccountRemain), accountSysCode As Integer, accountId As Integer)
        Dim remain = list.Sum(Function(x) x.remain)
        list.Add(New AccountRemain With {.accountSysCode = accountSysCode, .accountId = accountId, .remain = -remain, .Cur1Amount = 0, .Cur2Amount = 0, .Cur3Amount = 0, .accountSysCodeUp = 0, .IsMoeinAccountTemp = False, .lastDate = ""})
    End Sub
End Class
