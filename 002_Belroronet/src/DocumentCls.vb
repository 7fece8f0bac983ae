' Loads, checks, saves and deletes accounting vouchers: a header plus rows (DocRowCls) kept in the
' 1-based Collection DocRows, whose incoming minus outgoing amounts must net to zero. Loading runs
' stored procedures to fill the header fields and adds each row through AddRow, which links the
' row back to this voucher. Save checks licence, period, balance and project rules, pairs each row
' with a counter account, fills automatic comments, and writes header and rows in one transaction.
' Before committing it re-reads the voucher through the same command; only after the commit are
' rows marked complete and DocModified raised. Option Compare Text makes every string comparison
' here case-insensitive, including the date-string comparisons and the "Cancel" checks.
Option Compare Text

Imports PelvaVel

''' <summary>
''' DocCode 0 marks a voucher that is not yet in the database. Save branches on it to choose between
''' creating and editing, and RollBackDoc sets it back to 0 when a first save fails.
''' </summary>
Public Class DocumentCls

    ''' <summary>
    ''' These values are stored as Fk_TypeID. GetOpeningDocCode searches for 1, and GetInfo sends
    ''' any value other than 2 down the header-and-detail-list load path.
    ''' </summary>
    Public Enum DocType
        Opening = 1
        During = 2
        Closing = 3
    End Enum


    ''' <summary>
    ''' Save and SaveMerge raise this after their commit with Add or Edit, and the parameterless
    ''' DeleteDoc raises it with Delete. The overloads that take a command or a collection do not
    ''' raise it. Because the event is Shared, a handler receives changes from every instance and
    ''' must read Sender to tell them apart.
    ''' </summary>
    Public Shared Event DocModified(Sender As DocumentCls, Ststus As DocStatus)

    ''' <summary>
    ''' CreateDocHeader sets this to True once the database has issued a new code. RollBackDoc reads
    ''' it to reset DocCode to 0, so a failed first save leaves the object unsaved. CommitDoc clears
    ''' it so that a later failure does not wipe a committed code.
    ''' </summary>
    Private RecentAdd As Boolean

    Public Enum DocStatus
        Add
        Edit
        Delete
    End Enum

    Private _DocCode As Integer = 0

    Public Property DocCode As Integer
        Get
            Return _DocCode
        End Get
        Set(value As Integer)
            _DocCode = value
        End Set
    End Property

    ''' <summary>
    ''' Sums AmountIn - AmountOut over rows not marked for delete. For example, rows of 500 in, 300
    ''' out and 200 out give 0, which is the balanced state that Save and SaveMerge require before
    ''' and after writing.
    ''' </summary>
    Public ReadOnly Property Remain As Decimal
        Get
            Dim i As DocRowCls
            Dim rm As Decimal

            For Each i In DocRows
                If Not i.MarkForDelete Then
                    rm += i.AmountIn - i.AmountOut
                End If
            Next

            Return rm
        End Get
    End Property


    ''' <summary>
    ''' Passes the date and code range and the lock flag to StpLockDoc. The defaults, empty strings
    ''' and zero codes, are sent unchanged, and the procedure decides what they select.
    ''' </summary>
    Public Shared Sub SetDocLock(ByVal Lock As Boolean, Optional ByVal FromDate As String = "", Optional ByVal ToDate As String = "", Optional ByVal FromCode As Integer = 0, Optional ByVal ToCode As Integer = 0)
        Dim cmd As New Pelvavel.MySqlServer.CustomCommand("[StpLockDoc]", Nothing, CommandType.StoredProcedure)
        cmd.Parameters("@FromDate", FromDate, "@ToDate", ToDate, "@FromCode", FromCode, "@ToCode", ToCode, "@lock", Lock)
        cmd.Execute(False)
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Runs STPDocsCount for the range and returns its table. On any error it shows the message and
    ''' returns Nothing, so a caller must handle Nothing.
    ''' </summary>
    Public Shared Function DocsCountList(ByVal FromCode As Integer, ByVal ToCode As Integer, ByVal FromDate As String, ByVal ToDate As String, ByVal UnlocksAndUnArchiveOnly As Boolean) As DataTable
        Try
            Dim cmd As New Pelvavel.MySqlServer.CustomCommand("[STPDocsCount]", Nothing, CommandType.StoredProcedure)
            cmd.Parameters("@FromCode", FromCode, "@ToCode", ToCode, "@FromDate", FromDate, "@ToDate", ToDate, "@UnlocksAndUnArchiveOnly", UnlocksAndUnArchiveOnly)
            Dim tbl As DataTable = cmd.Fill
            cmd.Dispose()
            Return tbl
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Checks the combine policy, confirms that the target voucher exists, then asks twice with No
    ''' as the default button before running STPCombineDocRow in the given range. Every error,
    ''' including a missing voucher, is shown here and not rethrown.
    ''' </summary>
    Public Shared Sub CombineDoc(ByVal DocCode As Integer, Optional ByVal FromDate As String = "", Optional ByVal ToDate As String = "", Optional ByVal FromCode As Integer = 0, Optional ByVal ToCode As Integer = 0)

        Try
            PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_Combine)
            ' Building the voucher throws EXPDocumentNotFoundException when DocCode does not
            ' exist, which ends the method in the Catch before any prompt. The loaded object is
            ' not used after that.
            Dim Doc As New DocumentCls(DocCode)
            If MyMsg.MyMsgBox(My.Resources.CombineDocsMsg, vbYesNo + vbCritical + vbDefaultButton2) = vbYes Then
                ' The second prompt shows the row count of the list with UnlocksAndUnArchiveOnly
                ' set to True, so it reports only unlocked, unarchived vouchers in the range.
                If MyMsg.MyMsgBox(String.Format(My.Resources.DocCountForCombine, DocsCountList(FromCode, ToCode, FromDate, ToDate, True).Rows.Count), vbYesNo + vbCritical + vbDefaultButton2) = vbYes Then
                    Dim cmd As New Pelvavel.MySqlServer.CustomCommand("[STPCombineDocRow]", Nothing, CommandType.StoredProcedure)
                    cmd.Parameters("@DocCode", DocCode, "@FromDate", FromDate, "@ToDate", ToDate, "@FromCode", FromCode, "@ToCode", ToCode)
                    cmd.Execute(True)
                    cmd.Dispose()
                    MyMsgBox(My.Resources.SuccecfulAction)
                End If
            End If
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try

    End Sub

    ''' <summary>
    ''' Locks or unlocks only this voucher by passing its own code as both ends of the code range
    ''' and leaving the dates empty.
    ''' </summary>
    Public Sub SetLock(Lock As Boolean)
        SetDocLock(Lock, , , DocCode, DocCode)

    End Sub

    ''' <summary>
    ''' Runs no policy check and no load, so the fields keep their declared defaults: today's dates,
    ''' the current user and the During type.
    ''' </summary>
    Public Sub New()

    End Sub


    ''' <summary>
    ''' Checks the document policy and then adds each given row in order. Each row therefore gets
    ''' this instance as its owner, and DocCode stays 0 until Save.
    ''' </summary>
    Public Sub New(ByVal ParamArray DR() As DocRowCls)
        PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet)
        Dim i As Integer
        For i = DR.GetLowerBound(0) To DR.GetUpperBound(0)
            Me.AddRow(DR(i))
        Next

    End Sub

    ''' <summary>
    ''' Loads the voucher through GetInfo. LinkTo calls this with DocumentCode 0 and a row code, and
    ''' relies on STPGetDocument to find the voucher from that row; DocCode is then overwritten with
    ''' the code that was read.
    ''' </summary>
    Public Sub New(ByVal DocumentCode As Integer, Optional ByVal DetailCode As Integer = 0)
        PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet)
        DocCode = DocumentCode
        GetInfo(DetailCode)

    End Sub


    ''' <summary>
    ''' Runs no policy check. Save uses this to re-read the voucher through its open transaction
    ''' command, so the rows written but not yet committed are visible to the check.
    ''' </summary>
    Private Sub New(ByVal oldCMD As MySqlServer.CustomCommand, ByVal DocumentCode As Integer)

        DocCode = DocumentCode
        Me.GetInfo(, oldCMD)

    End Sub

    ''' <summary>
    ''' FastLoad only selects this overload. SaveMerge uses it to re-read through its transaction by
    ''' the header-and-detail-list path instead of per-row loading.
    ''' </summary>
    Private Sub New(ByVal oldCMD As MySqlServer.CustomCommand, ByVal DocumentCode As Integer, ByVal FastLoad As Boolean)
        DocCode = DocumentCode
        Me.GetInfoForOpeningBalance(, oldCMD)

    End Sub

    ''' <summary>
    ''' Looks up the opening voucher for the project and account. If one exists it is loaded;
    ''' otherwise the object becomes a new, empty opening voucher carrying the given project,
    ''' account and comment. No policy check runs on either path.
    ''' </summary>
    Public Sub New(ByVal ProjectID As Integer, ByVal OpeningMoeinCode As Integer, Optional ByVal DocComment As String = "")
        DocCode = GetOpeningDocCode(ProjectID, OpeningMoeinCode)
        If DocCode > 0 Then
            GetInfoForOpeningBalance()
        Else
            Me.ProjectID = ProjectID
            Me.OpeningMoeinCode = OpeningMoeinCode
            Me.Comment = DocComment
            Type = DocType.Opening
        End If
    End Sub


    ''' <summary>
    ''' Returns the SysCode of the first opening voucher (Fk_TypeID 1) whose project, with null read
    ''' as 0, and OpeningMoeinCode match. It returns 0 when no row exists or when any error occurs.
    ''' The two integers are written straight into the SQL text, and the ByRef arguments are never
    ''' changed.
    ''' </summary>
    Public Function GetOpeningDocCode(ByRef projectId As Integer, ByRef openingMoeinCode As Integer) As Integer
        Dim StrSQL = $"select top(1) SysCode from DocTbl where ISNULL( Fk_ProjectID,0)={projectId} and OpeningMoeinCode={openingMoeinCode} and Fk_TypeID=1 "
        Dim cmd As New MySqlServer.CustomCommand(StrSQL, Nothing, CommandType.Text)
        Try
            Dim result As Integer
            If cmd.Read Then
                result = CInt(cmd.Field("SysCode", 0))
            Else
                cmd.Dispose()
                Return 0

            End If
            Return result
        Catch ex As Exception
            Return 0
        Finally
            cmd.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Reads STPGetDocument. The first result row supplies the header columns, and each result row
    ''' with a non-zero Syscode adds one voucher row. A missing voucher disposes the command and
    ''' throws EXPDocumentNotFoundException carrying the requested code.
    ''' </summary>
    Private Sub GetInfo(Optional ByVal DetailCode As Integer = 0, Optional ByVal OLDCMD As MySqlServer.CustomCommand = Nothing)
        Dim cmd As New MySqlServer.CustomCommand("STPGetDocument", Nothing, CommandType.StoredProcedure, OLDCMD)
        cmd.Parameters("documentcode", DocCode, "DetailCode", DetailCode)
        If Not cmd.Read() Then
            cmd.Dispose()
            Throw New EXPDocumentNotFoundException(DocCode)
        End If
        ' Opening and closing vouchers (any type other than 2) take DocCode from the result and
        ' reload through GetInfoForOpeningBalance. That path builds rows from one detail table
        ' instead of one query per row.
        If cmd.Field("Fk_TypeID", 2) <> 2 Then
            DocCode = cmd.Field("DocsysCode", Nothing)
            GetInfoForOpeningBalance(0, OLDCMD)
        Else
            DocDate = cmd.Field("DocDate", Nothing)
            DocMiladiDate = cmd.Field("DocMiladiDate")

            DocUser = cmd.Field("UserIDNO", 0)
            UserName = cmd.Field("UName", "")
            UserID = cmd.Field("UID", 0)
            UserSecLevel = cmd.Field("SecureLevel", 3)
            SysDate = cmd.Field("SystemDate", Nothing)
            Comment = cmd.Field("DocComment", "")
            ' Overwriting DocCode with the stored code is what turns a lookup by row code
            ' (DocumentCode 0) into a loaded voucher with its real code.
            DocCode = cmd.Field("DocsysCode", Nothing)
            Lock = cmd.Field("Lock", False)
            StrCode = cmd.Field("StrCode", "")
            NumCode = cmd.Field("NumCode", 0)
            CurBaseRate1 = cmd.Field("CurBaseRate1", 1)
            CurBaseRate2 = cmd.Field("CurBaseRate2", 1)
            CurBaseRate3 = cmd.Field("CurBaseRate3", 1)
            CurRate1Part2 = cmd.Field("CurRate1Part2", 1)
            CurRate2Part2 = cmd.Field("CurRate2Part2", 1)
            CurRate3Part2 = cmd.Field("CurRate3Part2", 1)
            ProjectID = cmd.Field("Fk_ProjectID", 0)
            ProjectName = cmd.Field("ProjectName", "")
            Type = cmd.Field("Fk_TypeID", 2)
            IsTemp = cmd.Field("IsTemp", False)
            OpeningMoeinCode = cmd.Field("OpeningMoeinCode", 0)
            ' Each DocRowCls loads itself from its Syscode using OLDCMD, so a voucher with n rows
            ' runs n extra queries. A first row with Syscode 0 means a header with no rows, and
            ' the loop also stops when the reader runs out.
            Do While cmd.Field("Syscode", 0) <> 0
                Me.AddRow(New DocRowCls(cmd.Field("Syscode", Nothing), OLDCMD))
                If Not cmd.Read Then Exit Do
            Loop
        End If
        cmd.Dispose()
    End Sub

    ''' <summary>
    ''' Loads the header from STPGetDocumentHeader, then the rows from STPGetDocDetailList as a
    ''' DataTable. The DetailCode argument is not sent to either procedure. The same header fields
    ''' as GetInfo are filled.
    ''' </summary>
    Private Sub GetInfoForOpeningBalance(Optional ByVal DetailCode As Integer = 0, Optional ByVal OLDCMD As MySqlServer.CustomCommand = Nothing)
        Dim cmd As New MySqlServer.CustomCommand("[STPGetDocumentHeader]", Nothing, CommandType.StoredProcedure, OLDCMD)
        cmd.Parameters("documentcode", DocCode)
        If Not cmd.Read() Then
            cmd.Dispose()
            Throw New EXPDocumentNotFoundException(DocCode)
        End If

        DocDate = cmd.Field("DocDate", Nothing)
        DocMiladiDate = cmd.Field("DocMiladiDate")

        DocUser = cmd.Field("UserIDNO", 0)
        UserName = cmd.Field("UName", "")
        UserID = cmd.Field("UID", 0)
        UserSecLevel = cmd.Field("SecureLevel", 3)
        SysDate = cmd.Field("SystemDate", Nothing)
        Comment = cmd.Field("DocComment", "")
        DocCode = cmd.Field("DocsysCode", Nothing)
        Lock = cmd.Field("Lock", False)
        StrCode = cmd.Field("StrCode", "")
        NumCode = cmd.Field("NumCode", 0)
        CurBaseRate1 = cmd.Field("CurBaseRate1", 1)
        CurBaseRate2 = cmd.Field("CurBaseRate2", 1)
        CurBaseRate3 = cmd.Field("CurBaseRate3", 1)
        CurRate1Part2 = cmd.Field("CurRate1Part2", 1)
        CurRate2Part2 = cmd.Field("CurRate2Part2", 1)
        CurRate3Part2 = cmd.Field("CurRate3Part2", 1)
        ProjectID = cmd.Field("Fk_ProjectID", 0)
        ProjectName = cmd.Field("ProjectName", "")
        Type = cmd.Field("Fk_TypeID", 2)
        IsTemp = cmd.Field("IsTemp", False)
        OpeningMoeinCode = cmd.Field("OpeningMoeinCode", 0)
        cmd.Dispose()
        cmd = New MySqlServer.CustomCommand("[STPGetDocDetailList]", Nothing, CommandType.StoredProcedure, OLDCMD)
        cmd.Parameters("@DocCode", DocCode)
        Dim tblDetail As DataTable = cmd.Fill
        ' The full account list and the Moein list are fetched once, before the loop, so each
        ' detail row is matched in memory rather than by another query.
        Dim tblAccount As DataTable = AccountCls.List
        Dim tblMoeinAccount = LeadAccountsCls.MoeinList()
        Dim moeinCode As Integer = 0
        For Each R As DataRow In tblDetail.Rows
            Dim Rowaccount = AccountCls.GetRowOfAccount(tblAccount, CInt(R("Fk_AccountSyscode")))
            moeinCode = LeadAccountsCls.GetMoeinCodeByAccountSysCode(tblMoeinAccount, CInt(R("Fk_AccountSyscode")))

            ' Each row is built from its detail DataRow and its account row, and is linked to this
            ' voucher through AddRow.
            Me.AddRow(New DocRowCls(R, Rowaccount))
        Next

        cmd.Dispose()


    End Sub

    ''' <summary>
    ''' Allows a change when the voucher's security level is at or below the current user's level,
    ''' when the current user created it, or when the user is an admin. For example, voucher level 2
    ''' with user level 3 is allowed; voucher level 4 with user level 3, for another non-admin user,
    ''' returns False, or throws when Silent is False. Or evaluates all three parts, so IsAdmin is
    ''' always called.
    ''' </summary>
    Public Function CheckModifyPersmisionForSecurityLevel(Optional ByVal Silent As Boolean = True) As Boolean
        Dim ret As Boolean
        ret = (UserSecLevel <= AppVar.CurrentUser.SecureLevel) Or UserID = AppVar.CurrentUser.UID Or UserLoginManager.IsAdmin()
        If Not ret And Not Silent Then
            Throw New MyObjects.CustomException(My.Resources.DeleteDocSecurityLevelMsg)
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Appends each row and sets its OwnerDoc to this voucher. There is no duplicate check: adding
    ''' the same row twice stores it twice and counts it twice in Remain.
    ''' </summary>
    Public Sub AddRow(ByVal ParamArray Arow() As DocRowCls)
        Dim i As Integer
        For i = 0 To Arow.GetUpperBound(0)
            DocRows.Add(Arow(i))
            Arow(i).OwnerDoc = Me
        Next
    End Sub

    ''' <summary>
    ''' Walks the 1-based Collection by index and removes only the first entry that is the same
    ''' object. A row that is not present leaves the collection unchanged.
    ''' </summary>
    Public Sub RemoveRow(ByVal DR As DocRowCls)
        Dim i As Integer
        For i = 1 To DocRows.Count
            If DocRows(i) Is DR Then
                DocRows.Remove(i)
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Matches by object reference, not by row code, so an equal row loaded separately is not
    ''' found.
    ''' </summary>
    Public Function ExistRow(ByVal DR As DocRowCls) As Boolean
        Dim i As DocRowCls
        For Each i In DocRows
            If i Is DR Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Runs only when Comment is Nothing, not when it is an empty string. It joins every row's
    ''' account title, including rows marked for delete, each followed by " / ". For example, titles
    ''' Cash and Sales give "Cash / Sales / ".
    ''' </summary>
    Private Sub FindDocAutoComment()
        Dim i As DocRowCls
        Dim cmt As String = ""

        If Comment Is Nothing Then
            For Each i In DocRows
                cmt &= i.Account.Title & " / "
            Next
            Comment = cmt

        End If
    End Sub

    ''' <summary>
    ''' For each row, every row whose AccountCode equals its SeccondAccount is passed to
    ''' FillDocRowComment. After the first call the main row's comment is never Nothing again, so
    ''' the first match in collection order decides it. A row whose counter account is its own code
    ''' matches itself.
    ''' </summary>
    Private Sub FindAutoComment()
        Dim i As DocRowCls
        Dim j As DocRowCls
        For Each i In DocRows
            For Each j In DocRows
                If i.SeccondAccount = j.AccountCode Then
                    FillDocRowComment(i, j)
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Counts rows of the given row type, including rows marked for delete. FillDocRowComment uses
    ''' the count to choose between a general text for several counter rows and a specific text
    ''' naming a single one.
    ''' </summary>
    Private Function DocRowsAccountCount(ByVal DocType As DocRowCls.DocRowTypeCst) As Integer
        Dim ret As Integer = 0
        Dim r As DocRowCls
        For Each r In DocRows
            ret += IIf(r.Type = DocType, 1, 0)
        Next
        Return ret
    End Function
    ''' <summary>
    ''' Chooses a row comment from the pair of main-row type and counter-row type. The usual
    ''' pattern: when more than one row has the counter's type, a general resource text is used;
    ''' otherwise the text is joined to the counter row's ToString, or the counter row's AutoComment
    ''' is used. A row that already has a comment is left as it is.
    ''' </summary>
    Private Sub FillDocRowComment(ByVal MainR As DocRowCls, ByVal SeccondR As DocRowCls)
        If MainR.Comment Is Nothing Then

            Select Case MainR.Type

                Case DocRowCls.DocRowTypeCst.Bank
                    Select Case SeccondR.Type
                        Case DocRowCls.DocRowTypeCst.CheckInOut
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentSomeCheckInOutToBank
                            Else
                                MainR.Comment = My.Resources.CommentCheckInOutToBank & " : " & SeccondR.ToString
                            End If
                        Case DocRowCls.DocRowTypeCst.CheckOutOut
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentSomeCheckInOutToBank
                            Else
                                MainR.Comment = My.Resources.CommentCheckOutToBank & " : " & SeccondR.ToString
                            End If
                        Case DocRowCls.DocRowTypeCst.Cost
                            MainR.Comment = My.Resources.CommentCost
                        Case DocRowCls.DocRowTypeCst.InvoiceSell, DocRowCls.DocRowTypeCst.InvoiceBuy, DocRowCls.DocRowTypeCst.InvoiceFromSell, DocRowCls.DocRowTypeCst.InvoiceFromBuy, DocRowCls.DocRowTypeCst.Transfer
                            ' The invoice- or transfer-type counter row is given this voucher's
                            ' code before its AutoComment is read.
                            SeccondR.DocCode = DocCode
                            MainR.Comment = SeccondR.AutoComment
                        Case Else
                            MainR.Comment = My.Resources.CommentHavalehBank
                    End Select

                Case DocRowCls.DocRowTypeCst.Cash
                    Select Case SeccondR.Type

                        Case DocRowCls.DocRowTypeCst.Cash
                            MainR.Comment = My.Resources.CommentCashToCash

                        Case DocRowCls.DocRowTypeCst.Bank
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentBankCashIn
                            Else
                                ' With a single bank counter row, the direction of the cash row
                                ' picks the text: an incoming cash row gets the bank-to-cash text,
                                ' and an outgoing one gets the other text.
                                If MainR.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn Then
                                    MainR.Comment = My.Resources.CommentBankToCash & ":" & SeccondR.ToString
                                Else
                                    MainR.Comment = My.Resources.CommentBankCashIn & ":" & SeccondR.ToString

                                End If

                            End If

                        Case DocRowCls.DocRowTypeCst.CheckInOut
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentCheckInOutToCash
                            Else
                                MainR.Comment = My.Resources.CommentCheckInOutToCash & ":" & SeccondR.ToString
                            End If

                        Case DocRowCls.DocRowTypeCst.GhestInOut
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentGhestInOutCash
                            Else
                                MainR.Comment = My.Resources.CommentGhestInOutCash & ":" & SeccondR.ToString
                            End If


                        Case DocRowCls.DocRowTypeCst.CheckOut
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentCheckOutToCash
                            Else
                                MainR.Comment = My.Resources.CommentCheckOutToCash & ":" & SeccondR.ToString
                            End If

                        Case DocRowCls.DocRowTypeCst.CheckOutOut
                            ' This text is joined to the counter row's ToString with no separator,
                            ' unlike the ":" used in the other branches.
                            MainR.Comment = My.Resources.CommentEsterdadCheck & SeccondR.ToString

                        Case Else
                            ' For counter types not listed, several counter rows of one type make
                            ' the comment that row's account Title0, and a single one uses its
                            ' AutoComment.
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = SeccondR.Account.Title0
                            Else
                                MainR.Comment = SeccondR.AutoComment
                            End If

                    End Select

                Case DocRowCls.DocRowTypeCst.CheckIn
                    If DocRowsAccountCount(SeccondR.Type) > 1 Then
                        MainR.Comment = SeccondR.Account.Title0
                    Else
                        MainR.Comment = SeccondR.AutoComment
                    End If

                Case DocRowCls.DocRowTypeCst.CheckInOut
                    MainR.Comment = SeccondR.AutoComment
                Case DocRowCls.DocRowTypeCst.CheckInOutBack
                    MainR.Comment = SeccondR.AutoComment
                Case DocRowCls.DocRowTypeCst.CheckOut
                    If DocRowsAccountCount(SeccondR.Type) > 1 Then
                        MainR.Comment = SeccondR.Account.Title0
                    Else
                        MainR.Comment = SeccondR.AutoComment
                    End If
                Case DocRowCls.DocRowTypeCst.CheckOutOut
                    MainR.Comment = SeccondR.AutoComment
                Case DocRowCls.DocRowTypeCst.Cost
                    Select Case SeccondR.Type
                        Case DocRowCls.DocRowTypeCst.Bank
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentBankCost
                            Else
                                MainR.Comment = My.Resources.CommentBankCost & ":" & SeccondR.ToString
                            End If
                        Case DocRowCls.DocRowTypeCst.Cash
                            MainR.Comment = SeccondR.AutoComment
                        Case DocRowCls.DocRowTypeCst.CheckInOut
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentCheckInOut
                            Else
                                MainR.Comment = My.Resources.CommentCheckInOut & ":" & SeccondR.ToString
                            End If
                        Case DocRowCls.DocRowTypeCst.InvoiceSell, DocRowCls.DocRowTypeCst.InvoiceBuy, DocRowCls.DocRowTypeCst.InvoiceFromSell, DocRowCls.DocRowTypeCst.InvoiceFromBuy, DocRowCls.DocRowTypeCst.Transfer
                            MainR.Comment = SeccondR.AutoComment
                        Case Else
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = SeccondR.Account.Title0
                            Else
                                MainR.Comment = SeccondR.AutoComment

                            End If
                    End Select

                Case DocRowCls.DocRowTypeCst.Daramad
                    Select Case SeccondR.Type
                        Case DocRowCls.DocRowTypeCst.Bank
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentHavalehBank
                            Else
                                MainR.Comment = My.Resources.CommentHavalehBank & ":" & SeccondR.ToString

                            End If

                        Case DocRowCls.DocRowTypeCst.Cash
                            MainR.Comment = SeccondR.AutoComment

                        Case DocRowCls.DocRowTypeCst.CheckIn
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentCheckIn
                            Else
                                MainR.Comment = My.Resources.CommentCheckIn & ":" & SeccondR.ToString
                            End If


                        Case Else
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = SeccondR.Account.Title0
                            Else
                                MainR.Comment = SeccondR.AutoComment
                            End If
                    End Select
                Case DocRowCls.DocRowTypeCst.GhestIn
                    If DocRowsAccountCount(SeccondR.Type) > 1 Then
                        MainR.Comment = My.Resources.CommentGhestIn
                    Else
                        MainR.Comment = My.Resources.CommentGhestIn & ":" & SeccondR.ToString
                    End If
                Case DocRowCls.DocRowTypeCst.GhestInOut
                    If DocRowsAccountCount(SeccondR.Type) > 1 Then
                        MainR.Comment = SeccondR.Account.Title0
                    Else
                        MainR.Comment = SeccondR.AutoComment
                    End If

                ' Invoice and transfer main rows always take the counter row's AutoComment,
                ' whatever the counter row's type.
                Case DocRowCls.DocRowTypeCst.InvoiceSell, DocRowCls.DocRowTypeCst.InvoiceBuy, DocRowCls.DocRowTypeCst.InvoiceFromSell, DocRowCls.DocRowTypeCst.InvoiceFromBuy, DocRowCls.DocRowTypeCst.Transfer
                    MainR.Comment = SeccondR.AutoComment

                Case DocRowCls.DocRowTypeCst.Person
                    Select Case SeccondR.Type
                        Case DocRowCls.DocRowTypeCst.Bank
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentHavalehBank
                            Else
                                MainR.Comment = My.Resources.CommentHavalehBank & ":" & SeccondR.ToString
                            End If

                        Case DocRowCls.DocRowTypeCst.Cash
                            MainR.Comment = SeccondR.AutoComment

                        Case DocRowCls.DocRowTypeCst.CheckIn

                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentSomeCheckIn
                            Else
                                MainR.Comment = SeccondR.AutoComment
                            End If

                        Case DocRowCls.DocRowTypeCst.CheckInOut

                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentSomeCheckInOut
                            Else
                                MainR.Comment = SeccondR.AutoComment
                            End If

                        Case DocRowCls.DocRowTypeCst.CheckOut

                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentSomeCheckOut
                            Else
                                MainR.Comment = My.Resources.CommentCheckOut & ":" & SeccondR.ToString
                            End If

                        Case DocRowCls.DocRowTypeCst.Cost
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentCost
                            Else
                                MainR.Comment = My.Resources.CommentCost & ":" & SeccondR.ToString
                            End If

                        Case DocRowCls.DocRowTypeCst.GhestInOut
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentSomeGhestInOut
                            Else
                                MainR.Comment = My.Resources.CommentGhestInOut & ":" & SeccondR.ToString
                            End If

                        Case DocRowCls.DocRowTypeCst.Person
                            If DocRowsAccountCount(SeccondR.Type) > 1 Then
                                MainR.Comment = My.Resources.CommentAccountTransfer
                            Else
                                MainR.Comment = My.Resources.CommentAccountTransfer & ":" & SeccondR.ToString
                            End If
                        Case DocRowCls.DocRowTypeCst.CheckOutOut
                            MainR.Comment = My.Resources.CommentEsterdadCheck & SeccondR.ToString

                        Case DocRowCls.DocRowTypeCst.InvoiceSell, DocRowCls.DocRowTypeCst.InvoiceBuy, DocRowCls.DocRowTypeCst.InvoiceFromSell, DocRowCls.DocRowTypeCst.InvoiceFromBuy, DocRowCls.DocRowTypeCst.Transfer
                            SeccondR.DocCode = DocCode
                            MainR.Comment = SeccondR.AutoComment

                        Case Else
                            MainR.Comment = SeccondR.AutoComment

                    End Select
                Case Else
                    MainR.Comment = SeccondR.AutoComment
            End Select
        End If
        ' Guarantees that the comment is never Nothing after this call. That is also what makes
        ' later FindAutoComment passes leave the row alone.
        If MainR.Comment Is Nothing Then
            MainR.Comment = ""
        End If
    End Sub

    ''' <summary>
    ''' For cheque transfer, cheque return, paid-cheque and instalment rows, loads the voucher where
    ''' the original cheque or instalment was recorded, and requires that its ProjectID equals this
    ''' one. Every such row costs a full voucher load through the public constructor, including its
    ''' policy check. The loop keeps going after a mismatch, and the result is False if any row
    ''' fails.
    ''' </summary>
    Private Function IsValidProjectOfChecksRow() As Boolean
        Dim R As DocRowCls
        Dim ChkIn As CheckInOutDocRow
        Dim DocIn As DocumentCls
        Dim ChkInBack As CheckInOutBackDocRow
        Dim DocInBack As DocumentCls

        Dim Oo As CheckOutOutDocRow
        Dim IN_Document As DocumentCls
        Dim GHR As GhestInOutDocRow
        Dim InGH As DocumentCls

        Dim ret As Boolean = True
        For Each R In DocRows
            Select Case R.Type
                Case DocRowCls.DocRowTypeCst.CheckInOut
                    ChkIn = R
                    DocIn = New DocumentCls(ChkIn.CheckIn.DocCode)
                    If Not DocIn.ProjectID = Me.ProjectID Then
                        ret = False
                    End If

                Case DocRowCls.DocRowTypeCst.CheckInOutBack
                    ChkInBack = R
                    DocInBack = New DocumentCls(ChkInBack.CheckIn.DocCode)
                    If Not DocInBack.ProjectID = Me.ProjectID Then
                        ret = False
                    End If

                Case DocRowCls.DocRowTypeCst.CheckOutOut
                    Oo = R
                    IN_Document = New DocumentCls(Oo.CheckOut.DocCode)
                    If Not IN_Document.ProjectID = Me.ProjectID Then
                        ret = False
                    End If

                Case DocRowCls.DocRowTypeCst.GhestInOut
                    GHR = R
                    InGH = New DocumentCls(GHR.GhestIn.DocCode)
                    If Not InGH.ProjectID = Me.ProjectID Then
                        ret = False
                    End If

            End Select
        Next
        Return ret
    End Function
    ''' <summary>
    ''' Returns the first row in collection order whose type is any of the given types, or Nothing.
    ''' Rows marked for delete are included, and row order, not the order of the types, decides
    ''' which row wins.
    ''' </summary>
    Private Function FindInDoc(ByVal ParamArray DocType() As DocRowCls.DocRowTypeCst) As DocRowCls
        Dim R As DocRowCls
        For Each R In DocRows
            For Each i In DocType
                If R.Type = i Then
                    Return R
                End If
            Next
        Next
        Return Nothing

    End Function

    ''' <summary>
    ''' Returns a new Collection that holds the same row objects marked for delete. Changing those
    ''' rows changes the voucher's rows.
    ''' </summary>
    Public Function DeletedRows() As Collection
        Dim ret As New Collection
        Dim DR As DocRowCls
        For Each DR In DocRows
            If DR.MarkForDelete Then
                ret.Add(DR)
            End If
        Next
        Return ret

    End Function

    ''' <summary>
    ''' Returns the same row objects not marked for delete, in voucher order. SetSndAccountField
    ''' indexes this collection from 1.
    ''' </summary>
    Public Function NoDeletedRows() As Collection
        Dim ret As New Collection
        Dim DR As DocRowCls
        For Each DR In DocRows
            If Not DR.MarkForDelete Then
                ret.Add(DR)
            End If
        Next
        Return ret
    End Function
    ''' <summary>
    ''' Sets each live row's counter account (SeccondAccount), which FindAutoComment later uses to
    ''' pair rows for comments. With no rows nothing changes. One row points to itself, and two rows
    ''' point to each other. When an invoice or transfer row exists, that path is taken; otherwise
    ''' rows are paired by direction and amount, as traced below.
    ''' </summary>
    Public Sub SetSndAccountField()

        Dim i As Integer = 1
        Dim CountOfNoDeletedRow As Collection = NoDeletedRows()
        If CountOfNoDeletedRow.Count = 0 Then
            Exit Sub
        End If
        If (CountOfNoDeletedRow.Count = 1) Then

            CountOfNoDeletedRow(1).SeccondAccount = CountOfNoDeletedRow(1).AccountCode
            Exit Sub
        End If

        If CountOfNoDeletedRow.Count = 2 Then
            CountOfNoDeletedRow(1).SeccondAccount = CountOfNoDeletedRow(2).Account.AccountCode
            CountOfNoDeletedRow(2).SeccondAccount = CountOfNoDeletedRow(1).Account.AccountCode
            Exit Sub
        End If
        ' With an invoice or transfer row, every other row that has no counter account yet gets
        ' the invoice row's account, and the invoice row gets the account of the other row with
        ' the largest Amount. For example, invoice 1000, cash 600 and bank 400 give the invoice
        ' the cash account.
        Dim drt As DocRowCls = FindInDoc(DocRowCls.DocRowTypeCst.InvoiceBuy, DocRowCls.DocRowTypeCst.InvoiceFromBuy, DocRowCls.DocRowTypeCst.InvoiceFromSell _
            , DocRowCls.DocRowTypeCst.InvoiceSell, DocRowCls.DocRowTypeCst.Transfer)

        If Not drt Is Nothing Then
            Dim maxR As DocRowCls = Nothing
            For Each dr2 As DocRowCls In CountOfNoDeletedRow
                If Not drt Is dr2 Then
                    If dr2.SeccondAccount = 0 Then
                        dr2.SeccondAccount = drt.AccountCode
                    End If
                    If maxR Is Nothing Then
                        maxR = dr2
                    Else
                        If dr2.Amount > maxR.Amount Then maxR = dr2
                    End If
                End If
            Next
            drt.SeccondAccount = maxR.AccountCode
            Exit Sub
        End If

        ' Finds the largest incoming and the largest outgoing row; on equal amounts the earlier
        ' row is kept because only a strictly larger Amount replaces it.
        Dim maxIn As DocRowCls = Nothing
        Dim maxOut As DocRowCls = Nothing
        For Each dr2 As DocRowCls In CountOfNoDeletedRow
            If dr2.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn Then


                If maxIn Is Nothing Then
                    maxIn = dr2
                Else
                    If (dr2.Amount > maxIn.Amount) Then maxIn = dr2
                End If
            Else
                If maxOut Is Nothing Then
                    maxOut = dr2
                Else
                    If (dr2.Amount > maxOut.Amount) Then maxOut = dr2
                End If
            End If
        Next

        ' Each incoming row points to the largest outgoing row, and each outgoing row points to
        ' the largest incoming one. An outgoing row whose AmountOut equals the AmountIn of the
        ' latest incoming row before it is paired with that row both ways. Trace: A in 100, B out
        ' 100, C in 50, D out 50 gives A→B, B→A, C→B, D→C and C→D. The counter i keeps the 1-based
        ' position used to re-address that incoming row.
        i = 1
        Dim InDocRow As DocRowCls = Nothing
        Dim InRowIndex As Integer = 0
        For Each dr2 As DocRowCls In CountOfNoDeletedRow
            If dr2.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn Then
                InDocRow = dr2
                InRowIndex = i
                dr2.SeccondAccount = maxOut.AccountCode
            Else
                dr2.SeccondAccount = maxIn.AccountCode
                If InDocRow IsNot Nothing Then
                    If dr2.AmountOut = InDocRow.AmountIn Then
                        dr2.SeccondAccount = InDocRow.AccountCode
                        CType(CountOfNoDeletedRow(InRowIndex), DocRowCls).SeccondAccount = dr2.AccountCode
                    End If
                End If
            End If
            i += 1
        Next
    End Sub

    ''' <summary>
    ''' Validates, writes and verifies the voucher in one transaction. Checks that can fail without
    ''' touching the database run before BeginTrans. Anything thrown inside the Try before the
    ''' commit resets the invoice serial, rolls back both the object and the transaction, and
    ''' rethrows. Failures after the commit are only reported.
    ''' </summary>
    Public Sub Save(Optional ByVal SetSNDAccount As Boolean = True)
        ' Draws i from 1 to 50, so about one save in five (values 41 to 50) also runs
        ' CheckLockSimple.
        Randomize()
        Dim i As Integer = CInt(Int((50 * Rnd()) + 1))
        If i > 40 Then
            AppVar.LockInfo.CheckLockSimple()
        End If

        ' Without a successful lock connection, each save uses one unit of LockCls.FreeDocNo, and
        ' the save is refused at zero. The unit is taken before the later checks, so a save that
        ' fails afterwards still uses it.
        If AppVar.LockInfo.ConnectionStatus <> LockCls.LockConnectionStatus.Successfull Then
            If LockCls.FreeDocNo <= 0 Then
                Throw New MyObjects.CustomException(My.Resources.SavingDocInFreeVersionLimitedWarning)
            Else
                LockCls.FreeDocNo -= 1
            End If
        End If
        ' Under a date-limited lock, the voucher date is compared as a string with
        ' ValidDateShamsi, and today's date with ValidDate. Either being later refuses the save.
        If AppVar.LockInfo.DateStatus = LockCls.LockDateStatus.Limited Then
            If (DocDate > AppVar.LockInfo.ValidDateShamsi) Or (AppVar.TodayMiladiDate > AppVar.LockInfo.ValidDate) Then
                Throw New EXPExpireException
            End If
        End If

        If Not AppVar.IsAvtiveFiscalYear Then
            Throw New EXPNotActiveFiscalYearException
        End If
        If Not AppVar.IsDateBetweenPeriodDate(DocDate) Then
            Throw New EXPPeriodDateException
        End If

        ' The balance is checked here before anything is written, and again at the end on the copy
        ' re-read from the database.
        If Me.Remain <> 0 Then
            Throw New MyObjects.CustomException(My.Resources.DocRemainNotZeroException)
        End If
        If Not IsValidProjectOfChecksRow() Then
            Throw New MyObjects.CustomException(My.Resources.NotMachProjectOfChecksError)
        End If
        ' Passing False keeps counter accounts that the caller has already set on the rows.
        If SetSNDAccount Then
            SetSndAccountField()
        End If

        ' The voucher comment is filled before the header is written, so CreateDocHeader or
        ' EditDocHeader stores it.
        FindDocAutoComment()

        Dim CurrentCmd As New MySqlServer.CustomCommand("", Nothing, CommandType.StoredProcedure)
        Dim PosRow As InvoiceDocRow = Nothing
        CurrentCmd.BeginTrans()
        Try
            ' A new invoice, one whose serial is still 0, must have discount rows that match its
            ' discount, and its header is created inside this transaction first. Otherwise an
            ' existing invoice row still has its discount checked.
            PosRow = Me.InvoiceRow
            If Not PosRow Is Nothing Then
                IsValidDiscountInvoiceRow(PosRow)
                PosRow.Invoice.CreateOnlyHeader(CurrentCmd)
            Else
                Dim OldInvoice As InvoiceDocRow = OldInvoiceRow()
                If OldInvoice IsNot Nothing Then
                    IsValidDiscountInvoiceRow(OldInvoice)
                End If
            End If

            Dim DocStatus As DocStatus
            ' An existing voucher runs the edit-limit policy for normal vouchers or the temp
            ' policy for temp ones, then the security check. Rows marked for delete are removed
            ' before the header is updated.
            If Me.DocCode <> 0 Then
                If Not IsTemp Then
                    PublicTools.CheckEditPolicyAndEditLimitDay(UsermanagerCls.PolicyEnum.Documnet_RowEdit, UsermanagerCls.PolicyEnum.Document_EditLimited, SysDate, ProgramSetting.Doc.DocLimitEditDay)
                End If
                If IsTemp Then
                    PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Document_AddTemp)
                End If
                Me.CheckModifyPersmisionForSecurityLevel(False)
                Me.DeleteRemovedBody(CurrentCmd)
                Me.EditDocHeader(CurrentCmd)
                DocStatus = DocStatus.Edit
            Else
                ' A new voucher runs the add policy and the out-of-date check against
                ' DocMiladiDate. Temp vouchers use the temp policy instead of the add policy.
                ' CreateDocHeader then sets DocCode and RecentAdd.
                If Not IsTemp Then
                    PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_Add)
                    PublicTools.CheckOutOfDate(UsermanagerCls.PolicyEnum.Document_AddOutOfDate, DocMiladiDate, False)
                End If
                If IsTemp Then
                    PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Document_AddTemp)
                    PublicTools.CheckOutOfDate(UsermanagerCls.PolicyEnum.Document_AddOutOfDate, DocMiladiDate, False)
                End If



                Me.CreateDocHeader(CurrentCmd)
                DocStatus = DocStatus.Add
            End If
            ' Runs after SetSndAccountField, so each row's counter account is set, and before
            ' SaveDocBody, so the generated row comments are stored with the rows.
            FindAutoComment()
            Me.SaveDocBody(CurrentCmd)
            Dim PosBankComment As Integer = 0
            Dim PosBankCommentStr As String = ""
            Dim Rowp As DocRowCls
            ' For a live card-terminal bank row, keeps its detail code and builds a comment from
            ' its number and the invoice serial. UpdateComment applies it after the commit. When
            ' several such rows exist, the last one overwrites the earlier values.
            For Each Rowp In DocRows
                If Rowp.Type = DocRowCls.DocRowTypeCst.Bank Then
                    Dim BNK As BankDocRow = Rowp
                    ' A row read back from a saved voucher has no terminal and keeps its comment.
                    If BNK.ISPos AndAlso BNK.Pos IsNot Nothing Then
                        If BNK.MarkForDelete Then


                        Else
                            If PosRow IsNot Nothing Then BNK.Pos.Invoice = PosRow.Invoice
                            PosBankComment = BNK.DetailCode
                            If Not BNK.Pos.Invoice Is Nothing Then
                                PosBankCommentStr = String.Format(My.Resources.PosBankComment, BNK.Number, BNK.Pos.Invoice.InvoiceSerial)
                            Else
                                PosBankCommentStr = String.Format(My.Resources.PosBankDocComment, BNK.Number)

                            End If
                        End If


                    End If
                End If
                ' For a person account of kind 4 receiving an amount, the account balance read
                ' inside the transaction must not be positive. The test (-remn + AmountIn) <
                ' AmountIn reduces to remn > 0: a balance of 200 throws, and -500 passes.
                If Rowp.Type = DocRowCls.DocRowTypeCst.Person Then
                    Dim rp2 As New PersonAccount(Rowp.AccountCode)
                    If ((rp2.PersonKind = 4) And Rowp.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn) Then
                        Dim remn As Decimal = Me.RemainAccount(Rowp.AccountCode, CurrentCmd)
                        If ((-1 * remn) + Rowp.AmountIn) < Rowp.AmountIn Then
                            Throw New MyObjects.CustomException(My.Resources.CardTakhfifRemainErr)

                        End If
                        ' Reads a card entry, keeps the 28 characters after the first, and splits
                        ' them on "+": part 0 is the card number and parts 1 and 2 are ID values.
                        ' An entry shorter than 29 characters makes Substring throw. Any exception
                        ' here rolls the whole save back.
                        Dim Str1 As String = MyInputBox(My.Resources.CardInsertMSG)
                        If Str1 = "Cancel" Then
                            Throw New MyObjects.CustomException(My.Resources.CardTakhfifCancelOperation)
                        End If
                        Str1 = Str1.Substring(1, 28)
                        Dim NewTrackDate() As String = New String(3) {}
                        NewTrackDate = Str1.Split("+"c)

                        Dim shaProperty2 As New SHA1CLS

                        Dim CardIDCard1 = shaProperty2.PersianNumToEnglishNum(NewTrackDate(1))
                        Dim CardIDCard2 = shaProperty2.PersianNumToEnglishNum(NewTrackDate(2))
                        Dim CardNo = shaProperty2.PersianNumToEnglishNum(NewTrackDate(0))
                        ' After converting Persian digits, the card number must equal the stored
                        ' one, and both ID values must match the stored results of
                        ' passwordEncryptSHA. A password prompt follows, checked the same way. An
                        ' entry of "Cancel", in any letter case, or a mismatch throws and rolls
                        ' the save back.
                        If ((rp2.CardNo = CardNo) And (rp2.IDCard1 = shaProperty2.passwordEncryptSHA(CardIDCard1)) And (rp2.IDCard2 = shaProperty2.passwordEncryptSHA(CardIDCard2))) Then
                            Dim smsve As String = MyInputBox(My.Resources.CardThakfifInsertPass, "", "Cancel", "Pass")
                            smsve = shaProperty2.PersianNumToEnglishNum(smsve)
                            If smsve = "Cancel" Then
                                Throw New MyObjects.CustomException(My.Resources.CardTakhfifCancelOperation)
                            Else
                                If rp2.Pass <> shaProperty2.passwordEncryptSHA(smsve) Then
                                    Throw New MyObjects.CustomException(My.Resources.CardTakhfifPassNotCorrect)
                                End If
                            End If
                        Else
                            Throw New MyObjects.CustomException(My.Resources.CardTakhfifNotLicense)
                        End If


                    End If
                End If
            Next
            ' Re-reads the voucher through CurrentCmd, so it sees this transaction's own writes. A
            ' row count that differs from the live rows held here is treated as a change by
            ' another user, except on opening vouchers. A non-zero remaining balance also aborts.
            Dim DocLoad As DocumentCls = New DocumentCls(CurrentCmd, Me.DocCode)
            Dim Ri As Integer = 0
            Dim Rk As DocRowCls
            For Each Rk In DocRows
                If Not Rk.MarkForDelete Then
                    Ri += 1
                End If
            Next
            If DocLoad.DocRows.Count <> Ri And Not DocLoad.Type = DocType.Opening Then
                Throw New MyObjects.CustomException(My.Resources.DocChangedwithAnotherUser)
            End If

            If DocLoad.Remain <> 0 Then
                Throw New MyObjects.CustomException(My.Resources.DocRemainNotZeroException)
            End If
            ' Once committed, CommitDoc drops the deleted rows from DocRows and marks the others
            ' complete, the card-terminal comment is written on its own command, and the event is
            ' raised. Errors in these steps are only shown, because the database change is already
            ' final.
            CurrentCmd.Commit()
            Try
                Me.CommitDoc()
                If PosBankComment <> 0 Then
                    UpdateComment(PosBankComment, PosBankCommentStr)
                End If
                RaiseEvent DocModified(Me, DocStatus)
            Catch ex As Exception
                MyErrorMsgBox(ex, , False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
            End Try
            ' Uses the last two digits of Environment.TickCount: values 71 to 99, about 29 out of
            ' 100, run CheckLockSimple again after the save.
            Dim saa As String = Environment.TickCount.ToString
            If CInt(saa.Substring(saa.Length - 2, 2)) > 70 Then
                AppVar.LockInfo.CheckLockSimple()
            End If


        Catch ex1 As Exception

            ' Clearing the invoice serial makes a retry treat the invoice as new again.
            ' RollBackDoc resets DocCode if this save created the header, and calls RollBacked on
            ' every row.
            If Not PosRow Is Nothing Then
                PosRow.Invoice.InvoiceSerial = 0
            End If
            Me.RollBackDoc()
            CurrentCmd.RollBack()
            CurrentCmd.Dispose()
            Throw ex1
        Finally
            CurrentCmd.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Runs the same checks as Save, but writes all live rows in one STPDocDetail_Update_Merge
    ''' call. Compared with Save, it has no out-of-date check for new vouchers, no discount check
    ''' for an existing invoice, and no card-terminal or card handling. PosBankComment stays 0, so
    ''' UpdateComment never runs here.
    ''' </summary>
    Public Sub SaveMerge(Optional ByVal SetSNDAccount As Boolean = True)
        Randomize()
        Dim i1 As Integer = CInt(Int((50 * Rnd()) + 1))
        If i1 > 40 Then
            AppVar.LockInfo.CheckLockSimple()
        End If

        If AppVar.LockInfo.ConnectionStatus <> LockCls.LockConnectionStatus.Successfull Then
            If LockCls.FreeDocNo <= 0 Then
                Throw New MyObjects.CustomException(My.Resources.SavingDocInFreeVersionLimitedWarning)
            Else
                LockCls.FreeDocNo -= 1
            End If
        End If
        If AppVar.LockInfo.DateStatus = LockCls.LockDateStatus.Limited Then
            If (DocDate > AppVar.LockInfo.ValidDateShamsi) Or (AppVar.TodayMiladiDate > AppVar.LockInfo.ValidDate) Then
                Throw New EXPExpireException
            End If
        End If

        If Not AppVar.IsAvtiveFiscalYear Then
            Throw New EXPNotActiveFiscalYearException
        End If
        If Not AppVar.IsDateBetweenPeriodDate(DocDate) Then
            Throw New EXPPeriodDateException
        End If

        If Me.Remain <> 0 Then
            Throw New MyObjects.CustomException(My.Resources.DocRemainNotZeroException)
        End If
        If Not IsValidProjectOfChecksRow() Then
            Throw New MyObjects.CustomException(My.Resources.NotMachProjectOfChecksError)
        End If
        If SetSNDAccount Then
            SetSndAccountField()
        End If

        FindDocAutoComment()

        Dim CurrentCmd As New MySqlServer.CustomCommand("", Nothing, CommandType.StoredProcedure)
        Dim PosRow As InvoiceDocRow = Nothing
        CurrentCmd.BeginTrans()
        Try
            PosRow = Me.InvoiceRow
            If Not PosRow Is Nothing Then

                PosRow.Invoice.CreateOnlyHeader(CurrentCmd)
            End If

            Dim DocStatus As DocStatus
            If Me.DocCode <> 0 Then
                If Not IsTemp Then
                    PublicTools.CheckEditPolicyAndEditLimitDay(UsermanagerCls.PolicyEnum.Documnet_RowEdit, UsermanagerCls.PolicyEnum.Document_EditLimited, SysDate, ProgramSetting.Doc.DocLimitEditDay)
                End If
                If IsTemp Then
                    PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Document_AddTemp)
                End If
                Me.CheckModifyPersmisionForSecurityLevel(False)
                Me.DeleteRemovedBody(CurrentCmd)
                Me.EditDocHeader(CurrentCmd)
                DocStatus = DocStatus.Edit
            Else
                If Not IsTemp Then
                    PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_Add)
                End If
                If IsTemp Then
                    PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Document_AddTemp)
                End If

                Me.CreateDocHeader(CurrentCmd)
                DocStatus = DocStatus.Add
            End If
            FindAutoComment()

            Me.SaveDocBodyMerge(CurrentCmd)


            Dim PosBankComment As Integer = 0
            Dim PosBankCommentStr As String = ""
            ' The re-read uses the header-and-detail-list constructor, and it compares counts and
            ' balance the same way as Save.
            Dim DocLoad As DocumentCls = New DocumentCls(CurrentCmd, Me.DocCode, True)
            Dim Ri As Integer = 0
            For Each RO As DocRowCls In DocRows
                If Not RO.MarkForDelete Then
                    Ri += 1
                End If
            Next
            If DocLoad.DocRows.Count <> Ri And Not DocLoad.Type = DocType.Opening Then
                Throw New MyObjects.CustomException(My.Resources.DocChangedwithAnotherUser)
            End If

            If DocLoad.Remain <> 0 Then
                Throw New MyObjects.CustomException(My.Resources.DocRemainNotZeroException)
            End If
            CurrentCmd.Commit()
            Try
                Me.CommitDoc()
                If PosBankComment <> 0 Then
                    UpdateComment(PosBankComment, PosBankCommentStr)
                End If
                RaiseEvent DocModified(Me, DocStatus)
            Catch ex As Exception
                MyErrorMsgBox(ex, , False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
            End Try

            Dim sa As String = Environment.TickCount.ToString
            If CInt(sa.Substring(sa.Length - 2, 2)) > 70 Then
                AppVar.LockInfo.CheckLockSimple()
            End If

        Catch ex1 As Exception
            If Not PosRow Is Nothing Then
                PosRow.Invoice.InvoiceSerial = 0
            End If
            Me.RollBackDoc()
            CurrentCmd.RollBack()
            CurrentCmd.Dispose()
            Throw ex1
        Finally
            CurrentCmd.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the scalar from STPGetAccountRemain for the account, with a null result read as 0.
    ''' When CurrentCmd is given, the query runs on that transaction, so it includes rows written
    ''' earlier in the same save.
    ''' </summary>
    Public Function RemainAccount(ByVal AccountCode As Integer, Optional ByVal CurrentCmd As MySqlServer.CustomCommand = Nothing) As Decimal
        Dim RemainTotal As Decimal = 0
        Dim cmd1 As New MySqlServer.CustomCommand("[STPGetAccountRemain]", Nothing, CommandType.StoredProcedure, CurrentCmd)
        cmd1.Parameter("AccountCode", AccountCode)
        RemainTotal = myTools.DataTools.NullFilter(cmd1.ExecuteScalar, 0)
        cmd1.Dispose()
        Return RemainTotal
    End Function

    ''' <summary>
    ''' Runs on a new command outside the save transaction, after the commit. A failure is shown but
    ''' does not undo the saved voucher.
    ''' </summary>
    Private Sub UpdateComment(ByVal code As Integer, ByVal comment As String)
        Dim cmd As New MySqlServer.CustomCommand("", Nothing, CommandType.StoredProcedure, Nothing)
        Dim CmdChild As New MySqlServer.CustomCommand("STPEditDocRowComment", Nothing, CommandType.StoredProcedure, cmd)
        Try
            CmdChild.Parameters("docDetailCode", code, "Comment", comment)

            CmdChild.Execute(True)
        Catch ex As Exception
            MyErrorMsgBox(ex, , False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        Finally
            CmdChild.Dispose()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Resets DocCode only when this object's last CreateDocHeader has not been committed. Every
    ''' row, including rows marked for delete, is told to undo its own pending state.
    ''' </summary>
    Private Sub RollBackDoc()
        If RecentAdd Then
            Me.RecentAdd = False
            DocCode = 0
        End If
        Dim i As DocRowCls
        For Each i In DocRows
            i.RollBacked()
        Next
    End Sub
    ''' <summary>
    ''' Clears RecentAdd so later rollbacks keep the committed code. Rows marked for delete are
    ''' removed from DocRows, and the others are marked completed.
    ''' </summary>
    Private Sub CommitDoc()
        Me.RecentAdd = False
        Dim i As DocRowCls
        For Each i In DocRows
            If i.MarkForDelete Then
                Me.RemoveRow(i)
            Else
                i.Completed()
            End If
        Next
    End Sub


    ''' <summary>
    ''' Sends the header fields and the current AppVar.YearId. The new code comes back in the
    ''' ReturnValue parameter named DocCode and is stored in DocCode, and RecentAdd is set so a
    ''' rollback can undo it.
    ''' </summary>
    Private Sub CreateDocHeader(Optional ByVal CurrentCmd As MySqlServer.CustomCommand = Nothing)

        Dim cmd As New MySqlServer.CustomCommand("STPCreateDocHeader", Nothing, CommandType.StoredProcedure, CurrentCmd)
        cmd.Parameters( _
            "DocDate", DocDate, _
            "Comment", Comment, _
            "StrCode", StrCode, _
            "NumCode", NumCode, _
            "CurBaseRate1", CurBaseRate1, _
            "CurBaseRate2", CurBaseRate2, _
            "CurBaseRate3", CurBaseRate3, _
            "CurRate1Part2", CurRate1Part2, _
            "CurRate2Part2", CurRate2Part2, _
            "CurRate3Part2", CurRate3Part2, _
            "ProjectID", ProjectID, _
            "Type", Type, _
            "IsTemp", IsTemp, _
            "OpeningMoeinCode", OpeningMoeinCode,
            "YearId", AppVar.YearId)


        cmd.Parameter("DocCode", 0, ParameterDirection.ReturnValue)

        cmd.Execute(True)
        DocCode = cmd.Parameter("DocCode")
        RecentAdd = True
        cmd.Dispose()

    End Sub


    ''' <summary>
    ''' Deletes rows marked for delete on the transaction command. They stay in DocRows until
    ''' CommitDoc removes them, so a rollback can still reach them.
    ''' </summary>
    Private Sub DeleteRemovedBody(ByVal CurrentCmd As MySqlServer.CustomCommand)
        Dim DR As DocRowCls

        For Each DR In DocRows
            If DR.MarkForDelete Then
                DR.Remove(CurrentCmd)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sends the same header fields as CreateDocHeader plus DocCode, but without YearId, so an edit
    ''' does not change the stored year.
    ''' </summary>
    Private Sub EditDocHeader(Optional ByVal CurrentCmd As MySqlServer.CustomCommand = Nothing)
        Dim cmd As New MySqlServer.CustomCommand("STPEditDocHeader", Nothing, CommandType.StoredProcedure, CurrentCmd)
        cmd.Parameters( _
            "DocCode", DocCode, _
             "DocDate", DocDate, _
             "Comment", Comment, _
             "StrCode", StrCode, _
             "NumCode", NumCode, _
             "CurBaseRate1", CurBaseRate1, _
             "CurBaseRate2", CurBaseRate2, _
             "CurBaseRate3", CurBaseRate3, _
             "CurRate1Part2", CurRate1Part2, _
             "CurRate2Part2", CurRate2Part2, _
             "CurRate3Part2", CurRate3Part2, _
             "ProjectID", ProjectID, _
             "Type", Type, _
             "IsTemp", IsTemp, _
             "OpeningMoeinCode", OpeningMoeinCode)

        cmd.Execute(True)
        cmd.Dispose()

    End Sub

    ''' <summary>
    ''' Live rows with a DetailCode greater than 0 are updated; new rows get this voucher's code
    ''' first and are then created. After an invoice or transfer row is created, FindAutoComment
    ''' runs again, which fills only the row comments that are still Nothing.
    ''' </summary>
    Private Sub SaveDocBody(Optional ByVal CurrentCmd As MySqlServer.CustomCommand = Nothing)
        Dim DR As DocRowCls
        For Each DR In DocRows
            If Not DR.MarkForDelete Then
                If DR.DetailCode > 0 Then
                    DR.Edit(CurrentCmd)
                Else
                    DR.DocCode = DocCode
                    DR.Create(CurrentCmd)
                    If DR.Type = DocRowCls.DocRowTypeCst.InvoiceBuy Or DR.Type = DocRowCls.DocRowTypeCst.InvoiceFromBuy Or DR.Type = DocRowCls.DocRowTypeCst.InvoiceFromSell Or DR.Type = DocRowCls.DocRowTypeCst.InvoiceSell Or DR.Type = DocRowCls.DocRowTypeCst.Transfer Then
                        FindAutoComment()
                    End If
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sends all live rows as one table together with DocCode. Exceptions pass through to
    ''' SaveMerge's rollback, and the command is always disposed.
    ''' </summary>
    Private Sub SaveDocBodyMerge(Optional ByVal CurrentCmd As MySqlServer.CustomCommand = Nothing)
        Dim cmd As New Pelvavel.MySqlServer.CustomCommand("[STPDocDetail_Update_Merge]", Nothing, CommandType.StoredProcedure, CurrentCmd)

        Try
            cmd.Parameters("Input", GetDataTableOfDocRows, "DocCode", DocCode)
            cmd.Execute(True)

        Catch ex As Exception
            Throw ex
        Finally
            cmd.Dispose()
        End Try

    End Sub
    ''' <summary>
    ''' Builds one table row per live row, numbering UserRowNo 1, 2, 3 in voucher order. New rows
    ''' carry DetailCode 0. Chek, IsUpdate and ArchiveName get fixed values. Column names must match
    ''' CreateTableDocRow.
    ''' </summary>
    Private Function GetDataTableOfDocRows() As DataTable
        Dim tbl As DataTable = CreateTableDocRow()
        Dim i As Integer = 1

        Try
            For Each r As DocRowCls In DocRows
                If Not r.MarkForDelete Then
                    Dim rw As DataRow = tbl.NewRow
                    rw("Syscode") = r.DetailCode
                    rw("Fk_docSysCode") = r.DocCode
                    rw("Fk_AccountSyscode") = r.AccountCode
                    rw("AmmountIN") = r.AmountIn
                    rw("AmmountOUT") = r.AmountOut
                    rw("UserRowNo") = i
                    rw("ArchiveName") = ""
                    rw("SndFk_AccountSyscode") = r.SeccondAccount
                    rw("Comment") = r.Comment
                    rw("Cur1Amount") = r.Cur1Amount
                    rw("Cur2Amount") = r.Cur2Amount
                    rw("Cur3Amount") = r.Cur3Amount
                    rw("Chek") = False
                    rw("FK_VisitorSysCode") = r.VisitorSysCode
                    rw("IsVisitorAutoDoc") = r.IsVisitorAutoDoc
                    rw("IsUpdate") = True
                    rw("Fk_AccountId") = r.GetMoeinAccountID
                    rw("IsMoeinRow") = r.IsMoeinRow
                    rw("MoreType") = r._MoreType
                    tbl.Rows.Add(rw)


                    i += 1
                End If
            Next
            Return tbl
        Catch ex As Exception
            Throw

        End Try


    End Function


    ''' <summary>
    ''' Defines the column names and types that GetDataTableOfDocRows fills and
    ''' STPDocDetail_Update_Merge receives. A column added here must also be filled there.
    ''' </summary>
    Private Function CreateTableDocRow() As DataTable
        Dim tbl As New DataTable
        Dim c1 As New System.Data.DataColumn("Syscode", GetType(Integer))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("Fk_docSysCode", GetType(Integer))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("Fk_AccountSyscode", GetType(Integer))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("AmmountIN", GetType(Decimal))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("AmmountOUT", GetType(Decimal))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("UserRowNo", GetType(Integer))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("ArchiveName", GetType(String))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("SndFk_AccountSyscode", GetType(Integer))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("Comment", GetType(String))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("Cur1Amount", GetType(Decimal))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("Cur2Amount", GetType(Decimal))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("Cur3Amount", GetType(Decimal))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("Chek", GetType(Boolean))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("FK_VisitorSysCode", GetType(Integer))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("IsVisitorAutoDoc", GetType(Boolean))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("IsUpdate", GetType(Boolean))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("Fk_AccountId", GetType(Integer))
        tbl.Columns.Add(c1)
        c1 = New System.Data.DataColumn("IsMoeinRow", GetType(Boolean))
        tbl.Columns.Add(c1)

        c1 = New System.Data.DataColumn("MoreType", GetType(Integer))
        tbl.Columns.Add(c1)
        Return tbl
    End Function


    ''' <summary>
    ''' Returns the first invoice or transfer row whose invoice serial is 0, meaning its invoice is
    ''' not yet created, or Nothing. Rows marked for delete are included.
    ''' </summary>
    Private Function InvoiceRow() As InvoiceDocRow
        Dim IR As InvoiceDocRow
        For Each R As DocRowCls In DocRows
            If R.Type = DocRowCls.DocRowTypeCst.InvoiceBuy Or R.Type = DocRowCls.DocRowTypeCst.InvoiceFromBuy Or R.Type = DocRowCls.DocRowTypeCst.InvoiceFromSell Or R.Type = DocRowCls.DocRowTypeCst.Transfer Or R.Type = DocRowCls.DocRowTypeCst.InvoiceSell Then
                IR = R
                If IR.Invoice.InvoiceSerial = 0 Then
                    Return IR
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the first invoice or transfer row whose invoice already has a serial, or Nothing.
    ''' Save uses it to recheck discounts when the voucher is edited.
    ''' </summary>
    Private Function OldInvoiceRow() As InvoiceDocRow
        Dim IR As InvoiceDocRow
        For Each R As DocRowCls In DocRows
            If R.Type = DocRowCls.DocRowTypeCst.InvoiceBuy Or R.Type = DocRowCls.DocRowTypeCst.InvoiceFromBuy Or R.Type = DocRowCls.DocRowTypeCst.InvoiceFromSell Or R.Type = DocRowCls.DocRowTypeCst.Transfer Or R.Type = DocRowCls.DocRowTypeCst.InvoiceSell Then
                IR = R
                If IR.Invoice.InvoiceSerial > 0 Then
                    Return IR
                End If
            End If
        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' The invoice's total discount is taken as a positive value. Sell, return-from-sell and
    ''' transfer-out invoices use the sell discount account; all other types use the buy discount
    ''' account. The Amounts of live rows on that account must add up to the same value. For
    ''' example, a discount of -150 becomes 150, and rows of 100 and 50 pass.
    ''' </summary>
    Public Sub IsValidDiscountInvoiceRow(ByVal invoiceRow As InvoiceDocRow)
        Dim InvoiceDiscountAmount As Decimal = CDec(IIf(invoiceRow.Invoice.InvoiceTotalDiscountAmount < 0, invoiceRow.Invoice.InvoiceTotalDiscountAmount * -1, invoiceRow.Invoice.InvoiceTotalDiscountAmount))
        Dim DocDiscountAmount As Decimal = 0
        Dim DiscountAccountCode As Integer = 0

        If invoiceRow.Invoice.Type = InvoiceCls.InvoiveTypeCST.Sell2 Or invoiceRow.Invoice.Type = InvoiceCls.InvoiveTypeCST.FromSell Or invoiceRow.Invoice.Type = InvoiceCls.InvoiveTypeCST.TransferOut Then
            DiscountAccountCode = AppVar.SellDiscountAccountCode
        Else
            DiscountAccountCode = AppVar.BuyDiscountAccountCode
        End If
        For Each dc As DocRowCls In DocRows
            If dc.AccountCode = DiscountAccountCode And Not dc.MarkForDelete Then
                DocDiscountAmount += dc.Amount
            End If
        Next
        If DocDiscountAmount <> InvoiceDiscountAmount Then
            Throw New MyObjects.CustomException(My.Resources.Document_InvoiceAndDocDiscountAmountNotMachErr)
        End If
    End Sub

    ''' <summary>
    ''' Replaces each row in place with the object its convert returns, and makes this voucher its
    ''' owner. Inserting before position i and then removing the entry now at i+1 keeps the order
    ''' and the count unchanged.
    ''' </summary>
    Public Sub Convert()
        Dim i As Integer
        For i = 1 To DocRows.Count
            Dim Temp As Object = DocRows(i).convert
            Temp.ownerdoc = Me
            DocRows.Add(Temp, , i)
            DocRows.Remove(CInt(i + 1))
        Next
    End Sub

    ''' <summary>
    ''' Clears the code, comment, lock and system date and sets today's date and the current user,
    ''' so the next Save creates a new voucher. Project, type and rates are kept. Each row is
    ''' emptied as well.
    ''' </summary>
    Public Sub SetEmpty(Optional ByVal ConvertAlso As Boolean = False)
        If ConvertAlso Then Me.Convert()
        Comment = Nothing
        DocCode = 0
        DocDate = AppVar.TodayDate
        DocUser = AppVar.CurrentUser.UID

        Lock = False

        RecentAdd = False
        SysDate = Nothing
        UserName = ""
        Dim i As Integer
        For i = 1 To Me.DocRows.Count
            Me.DocRows(i).SetEmpty()
        Next
    End Sub

    ''' <summary>
    ''' Checks the delete policy and the security level, converts the rows, then deletes the body
    ''' before the header in one transaction. On any error it rolls back and rethrows.
    ''' </summary>
    Public Sub DeleteDoc()
        PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_Delete)
        CheckModifyPersmisionForSecurityLevel(False)

        Me.Convert()

        Dim CurrentCmd As New MySqlServer.CustomCommand("", Nothing, CommandType.StoredProcedure)
        CurrentCmd.BeginTrans()
        Try

            Me.DeleteDocBody(CurrentCmd)
            Me.DeleteDocHeader(CurrentCmd)
            CurrentCmd.Commit()
            RaiseEvent DocModified(Me, DocStatus.Delete)

        Catch ex As Exception
            CurrentCmd.RollBack()
            CurrentCmd.Dispose()
            Throw ex
        Finally
            CurrentCmd.Dispose()

        End Try

    End Sub
    ''' <summary>
    ''' Converts and deletes each related voucher before this one, all on one transaction that is
    ''' committed or rolled back as a unit. The policy and security-level checks run only on this
    ''' voucher, and DocModified is not raised.
    ''' </summary>
    Public Sub DeleteDoc(ByVal MoreDoc As Collection)
        PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_Delete)
        CheckModifyPersmisionForSecurityLevel(False)
        Dim D As DocumentCls
        For Each D In MoreDoc
            D.Convert()

        Next
        Me.Convert()

        Dim CC As New MySqlServer.CustomCommand("", Nothing, CommandType.StoredProcedure)
        Try
            CC.BeginTrans()
            For Each D In MoreDoc
                D.DeleteDoc(CC)
            Next
            Me.DeleteDoc(CC)
            CC.Commit()

        Catch ex As Exception
            CC.RollBack()
            CC.Dispose()
            Throw ex
        Finally
            CC.Dispose()

        End Try

    End Sub
    ''' <summary>
    ''' Joins the caller's transaction: nothing is committed or rolled back here, and the caller
    ''' decides the outcome.
    ''' </summary>
    Public Sub DeleteDoc(ByVal MoreDoc As Collection, ByVal CurrentCMD As MySqlServer.CustomCommand)
        PublicTools.CheckPolicy(UsermanagerCls.PolicyEnum.Documnet_Delete)
        CheckModifyPersmisionForSecurityLevel(False)
        Dim D As DocumentCls
        For Each D In MoreDoc
            D.Convert()
        Next
        Me.Convert()

        Dim CC As New MySqlServer.CustomCommand("", Nothing, CommandType.StoredProcedure, CurrentCMD)

        Try

            For Each D In MoreDoc
                D.DeleteDoc(CC)
            Next
            Me.DeleteDoc(CC)

        Catch ex As Exception
            Throw ex

        Finally
            CC.Dispose()

        End Try


    End Sub
    ''' <summary>
    ''' Runs no policy or security check and does not convert rows. It deletes every row and then
    ''' the header on the given command.
    ''' </summary>
    Public Sub DeleteDoc(ByVal CurrentCMD As MySqlServer.CustomCommand)
        Dim cc As New MySqlServer.CustomCommand("", Nothing, CommandType.StoredProcedure, CurrentCMD)
        Me.DeleteDocBody(cc)
        Me.DeleteDocHeader(cc)
        cc.Dispose()

    End Sub

    Private Sub DeleteDocHeader(Optional ByVal CurrentCmd As MySqlServer.CustomCommand = Nothing)
        Dim cmd As New MySqlServer.CustomCommand("stpdeletedoc", Nothing, CommandType.StoredProcedure, CurrentCmd)
        cmd.Parameters("DocCode", DocCode)
        cmd.Execute(True)
        cmd.Dispose()

    End Sub

    ''' <summary>
    ''' Calls Delete on every row, including rows marked for delete. DocRows itself is left
    ''' unchanged.
    ''' </summary>
    Private Sub DeleteDocBody(Optional ByVal CurrentCmd As MySqlServer.CustomCommand = Nothing)
        Dim i As Integer
        For i = 1 To DocRows.Count
            DocRows(i).Delete(CurrentCmd)
        Next
    End Sub

    ''' <summary>
    ''' For each row linked to another voucher row, loads that voucher by its row code, collects its
    ''' own links first and then its code, and drops duplicates by string key. For example, a row
    ''' linked into voucher 12, which links into voucher 7, gives 7 then 12.
    ''' </summary>
    Public ReadOnly Property LinkTo As Collection
        Get
            Dim ret As New Collection
            Dim DR As DocRowCls
            For Each DR In DocRows
                If Not DR.LinkedTo = 0 Then
                    Dim DOC As New DocumentCls(0, DR.LinkedTo)
                    For Each ript2 As Integer In DOC.LinkTo
                        If Not ret.Contains(CStr(ript2)) Then
                            ret.Add(ript2, CStr(ript2))
                        End If
                    Next

                    If Not ret.Contains(CStr(DOC.DocCode)) Then
                        ret.Add(DOC.DocCode, CStr(DOC.DocCode))
                    End If
                End If

            Next
            Return ret
        End Get
    End Property

    ''' <summary>
    ''' Under the Gregorian date setting, the stored date string is converted with CCDate and shown
    ''' in short-date form. Otherwise the stored string is used as it is.
    ''' </summary>
    Public Overrides Function ToString() As String
        If LocalSets.MYDate.MiladiDate = True Then
            Dim dt As Date = LocalSets.MYDate.CCDate(DocDate)
            Return String.Format(My.Resources.DocToStringFormat, DocCode, dt.ToString("d"), Comment)
        Else
            Return String.Format(My.Resources.DocToStringFormat, DocCode, DocDate, Comment)
        End If

    End Function
    ''' <summary>
    ''' Appends every live row of the given type to Rows, which is created when Nothing and returned
    ''' ByRef, and returns the last match or Nothing.
    ''' </summary>
    Public Function GetSpecialDocRow(ByVal Doctype As DocRowCls.DocRowTypeCst, Optional ByRef Rows As Collection = Nothing) As DocRowCls
        GetSpecialDocRow = Nothing
        If Rows Is Nothing Then Rows = New Collection
        Dim RC As Collection = Rows
        For Each Fi As DocRowCls In DocRows
            If Fi.Type = Doctype And Not Fi.MarkForDelete Then
                RC.Add(Fi)
                GetSpecialDocRow = Fi
            End If
        Next
    End Function
    ''' <summary>
    ''' Same pattern as GetSpecialDocRow, matching on MoeinAccountCode: all live matches go into
    ''' Rows, and the last one is returned.
    ''' </summary>
    Public Function GetSpecialDocRowWithMoeinCode(ByVal MoeinCode As Integer, Optional ByRef Rows As Collection = Nothing) As DocRowCls
        GetSpecialDocRowWithMoeinCode = Nothing
        If Rows Is Nothing Then Rows = New Collection
        Dim RC As Collection = Rows
        For Each Fi As DocRowCls In DocRows
            If Fi.MoeinAccountCode = MoeinCode And Not Fi.MarkForDelete Then
                RC.Add(Fi)
                GetSpecialDocRowWithMoeinCode = Fi
            End If
        Next
    End Function
    ''' <summary>
    ''' Collects the live rows whose MoeinAccountCode differs from the given code, and returns the
    ''' last such row.
    ''' </summary>
    Public Function GetDocRowNotSameMoeinCode(ByVal MoeinCode As Integer, Optional ByRef Rows As Collection = Nothing) As DocRowCls
        GetDocRowNotSameMoeinCode = Nothing
        If Rows Is Nothing Then Rows = New Collection
        Dim RC As Collection = Rows
        For Each Fi As DocRowCls In DocRows
            If Fi.MoeinAccountCode <> MoeinCode And Not Fi.MarkForDelete Then
                RC.Add(Fi)
                GetDocRowNotSameMoeinCode = Fi
            End If
        Next
    End Function

    Public Sub SendSMS()
        Try
            ' Each returned string is converted to Integer in the loop. A value that cannot
            ' convert throws and is reported by the Catch, as is any other error.
            Dim i As List(Of String) = SMSsendCls.DocSMS(Me)

            If i.Count > 0 Then
                Dim Numbers As String = String.Empty
                For Each rr As Integer In i
                    Numbers &= rr.ToString & vbCrLf
                Next
                MyMsg.MyMsgBox(String.Format(My.Resources.MobileNoProblem, Numbers), MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, , False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))

        End Try


    End Sub


    ''' <summary>
    ''' Saves two reminders for the invoice, one on the payment date and one on the follow-up date,
    ''' each when its date is given.
    ''' No transaction joins them, so the first can stay saved if the second fails.
    ''' </summary>
    Public Sub CreateScadule(ByVal Invoice As InvoiceCls)
        Dim ScaduleWith_Recevieu As New Scadule
        Dim ScaduleWith_Payer As New Scadule
        Dim TimeOfPayer As Date = Nothing
        Dim TimeOfRecevieu As Date = Nothing
        Dim TimeOfDate As Date = Nothing
        Dim RecevieuUserID As Integer
        Dim PayerUserID As Integer
        Dim MatneTitr As String = ""
        Dim MatneCPayer As String = ""
        Dim MatneCRecevieu As String = ""
        Dim MatneTitrPayer As String = ""
        Try


            ' Only return-from-buy and Sell2 invoices load times, texts and receivers from
            ' settings. For other types the times stay midnight and the texts stay empty.
            Select Case Invoice.Type
                Case InvoiceCls.InvoiveTypeCST.FromBuy
                    TimeOfPayer = CDate(Pelvavel.MySetting.SqlGetSetting("Style.ScdPayMarjobeTime"))
                    TimeOfRecevieu = CDate(Pelvavel.MySetting.SqlGetSetting("Style.ScdFollowMarjoBeTime"))
                    MatneCPayer = Pelvavel.MySetting.SqlGetSetting("Style.ScdPayDateMarjoBeCommentBOX")
                    MatneCRecevieu = Pelvavel.MySetting.SqlGetSetting("Style.ScdFollowDateMarjoBeCommentBOX")
                    RecevieuUserID = Pelvavel.MySetting.SqlGetSetting("Style.ScdFollowMarjobeReceiverCmb")
                    PayerUserID = Pelvavel.MySetting.SqlGetSetting("Style.ScdMarjobeReceiverCmb")
                    MatneTitrPayer = Pelvavel.MySetting.SqlGetSetting("Style.ScdFollowMrjobeTitleBox")
                    MatneTitr = Pelvavel.MySetting.SqlGetSetting("Style.ScdMarjobeTitleBox")
                Case InvoiceCls.InvoiveTypeCST.Sell2
                    TimeOfPayer = CDate(Pelvavel.MySetting.SqlGetSetting("Style.ScdPayTime"))
                    TimeOfRecevieu = CDate(Pelvavel.MySetting.SqlGetSetting("Style.ScdFollowTime"))
                    MatneCPayer = Pelvavel.MySetting.SqlGetSetting("Style.ScdPayDateCommentBOX")
                    MatneCRecevieu = Pelvavel.MySetting.SqlGetSetting("Style.ScdFollowDateCommentBOX")
                    RecevieuUserID = Pelvavel.MySetting.SqlGetSetting("Style.ScdFollowSaleReceiverCmb")
                    PayerUserID = Pelvavel.MySetting.SqlGetSetting("Style.ScdSaleReceiverCmb")
                    MatneTitrPayer = Pelvavel.MySetting.SqlGetSetting("Style.ScdFollowSaleTitleBox")
                    MatneTitr = Pelvavel.MySetting.SqlGetSetting("Style.ScdSaleTitleBox")
            End Select

            ' The settings text is filled with placeholders 0 to 4: invoice serial, invoice date,
            ' customer name, voucher code and total amount.
            ScaduleWith_Payer.Comment =
                 String.Format(MatneCPayer,
                               Invoice.InvoiceSerial,
                               Invoice.InvoiceDate,
                               Invoice.CustomerName, DocCode,
                               Invoice.TotalAmount)
            ScaduleWith_Payer.DateS = Invoice.PaymentDate

            ' The reminder's time joins the calendar day converted from the payment date with the
            ' hour, minute and second from the settings time.
            TimeOfDate = Pelvavel.LocalSets.MYDate.CCDate(Invoice.PaymentDate)
            ScaduleWith_Payer.TimeS = New Date(TimeOfDate.Year, TimeOfDate.Month, TimeOfDate.Day, TimeOfPayer.Hour, TimeOfPayer.Minute, TimeOfPayer.Second)
            ScaduleWith_Payer.DocCode = DocCode
            ScaduleWith_Payer.Title = MatneTitr
            ScaduleWith_Payer.PersonACC = Invoice.FK_AccountSysCode
            ScaduleWith_Payer.RecevieUserID = PayerUserID
            If Invoice.PaymentDate <> "" Then ScaduleWith_Payer.Save()

            ScaduleWith_Recevieu.Comment =
                String.Format(MatneCRecevieu,
                              Invoice.InvoiceSerial,
                              Invoice.InvoiceDate,
                              Invoice.CustomerName,
                              DocCode,
                              Invoice.TotalAmount)
            ScaduleWith_Recevieu.DateS = Invoice.FollowDate

            TimeOfDate = Pelvavel.LocalSets.MYDate.CCDate(Invoice.FollowDate)
            ScaduleWith_Recevieu.TimeS = New Date(TimeOfDate.Year, TimeOfDate.Month, TimeOfDate.Day, TimeOfRecevieu.Hour, TimeOfRecevieu.Minute, TimeOfRecevieu.Second)
            ScaduleWith_Recevieu.DocCode = DocCode
            ScaduleWith_Recevieu.Title = MatneTitrPayer
            ScaduleWith_Recevieu.RecevieUserID = RecevieuUserID
            ScaduleWith_Recevieu.PersonACC = Invoice.FK_AccountSysCode
            If Invoice.FollowDate <> "" Then ScaduleWith_Recevieu.Save()
        Catch ex As Exception
            MyErrorMsgBox(ex, , False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        End Try
    End Sub

    ''' <summary>
    ''' Reads the earliest date of non-opening vouchers. The '0000/00/00' placeholder, meaning none,
    ''' gives False. No result row or any error gives True. Dates are compared as text, which orders
    ''' correctly only when they share that fixed-width form.
    ''' </summary>
    Public Shared Function IsExistDocBeforeDate(ByVal ShamsiDate As String) As Boolean
        Dim cmd As New MySqlServer.CustomCommand("select IsNull(MIN(DocDate),'0000/00/00')as MinDocDate from DocTbl where Fk_TypeId <>1", , CommandType.Text)
        Try
            If cmd.Read Then
                Dim DateResult As String = cmd.Field("MinDocDate", Nothing)
                If DateResult = "0000/00/00" Then
                    Return False
                End If

                If DateResult < ShamsiDate Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            Return True
        Finally
            cmd.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Reads the latest voucher date, opening vouchers included. It returns True only when that
    ''' date is later than the given one and is not the '9999/99/99' placeholder. No result row or
    ''' any error gives True.
    ''' </summary>
    Public Shared Function IsExistDocAfterDate(ByVal ShamsiDate As String) As Boolean
        Dim cmd As New MySqlServer.CustomCommand("select IsNull(MAX(DocDate),'9999/99/99')as MaxDocDate from DocTbl", , CommandType.Text)
        Try
            If cmd.Read Then
                Dim DateResult As String = cmd.Field("MaxDocDate", Nothing)
                If DateResult > ShamsiDate And DateResult <> "9999/99/99" Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            Return True
        Finally
            cmd.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Sends both date forms to STPUpdateOpeningBalanceDocDate. Errors are shown and not rethrown.
    ''' </summary>
    Public Shared Sub UpdateOpeningBalanceDocDate(ByVal ShamsiDate As String, ByVal MiladiDate As Date)
        Dim cmd As New MySqlServer.CustomCommand("[STPUpdateOpeningBalanceDocDate]", , CommandType.StoredProcedure)
        Try
            cmd.Parameters("@DocDate", ShamsiDate, "@DocMiladiDate", MiladiDate)
            cmd.Execute(False)
        Catch ex As Exception
            MyMsg.MyErrorMsgBox(ex, , False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod))
        Finally
            cmd.Dispose()

        End Try

    End Sub

    ''' <summary>
    ''' Carries the requested code in Data under "DocCode", so handlers can read which voucher was
    ''' missing.
    ''' </summary>
    Public Class EXPDocumentNotFoundException
        Inherits PelvaVel.MyObjects.CustomException
        Public Sub New(ByVal DocCode As Integer)

            MyBase.New(My.Resources.DocNotFoundException)
            Data.Add("DocCode", DocCode)
        End Sub

    End Class


    ''' <summary>
    ''' These initializers run on every construction, including the private load constructors, so
    ''' AppVar's dates and current user must be set before any DocumentCls is created.
    ''' </summary>
    Public DocDate As String = AppVar.TodayDate
    Public DocMiladiDate As Date = AppVar.TodayMiladiDate
    Public DocUser As Integer = AppVar.CurrentUser.UID
    ''' <summary>
    ''' Starts as Nothing, which is the only state in which FindDocAutoComment builds a comment from
    ''' the row accounts.
    ''' </summary>
    Public Comment As String
    Public UserName As String = ""
    Public UserID As Integer
    Public UserSecLevel As Integer
    Public SysDate As Date
    ''' <summary>
    ''' VB Collection indexed from 1, holding DocRowCls objects that each point back to this voucher
    ''' through OwnerDoc.
    ''' </summary>
    Public DocRows As New Collection
    Public Lock As Boolean
    Public StrCode As String
    Public NumCode As Long
    Public CurBaseRate1 As Decimal
    Public CurBaseRate2 As Decimal
    Public CurBaseRate3 As Decimal
    Public CurRate1Part2 As Decimal
    Public CurRate2Part2 As Decimal
    Public CurRate3Part2 As Decimal
    Public ProjectID As Integer = 0
    Public ProjectName As String = ""
    ''' <summary>
    ''' Holds a DocType value as an Integer. During is the default for new vouchers, and loading
    ''' overwrites it from Fk_TypeID.
    ''' </summary>
    Public Type As Integer = DocType.During
    Public IsTemp As Boolean = False
    Public OpeningMoeinCode As Integer = 0
    Public Shared DontInformForDocDelete As Boolean = False


End Class
