' Builds, edits, settles and deletes accounting documents (DocumentCls) made of DocRowCls rows for
' cash, bank, person, cost, check, Ghest, invoice and warehouse-counting transactions. Many entry
' points build a document, with placeholder or loaded counter rows made by CreateDocRow, and pass
' it unsaved to DocumentForm or to a simple form, chosen by ProgramSetting.Doc.ComplexDocPrefered.
' Other entry points build a document and call Save(True) directly: the invoice-settlement paths,
' the check transfer and return paths, and the POS and warehouse paths. An invoice that already
' has a document (FK_DocsysCode) has that document reloaded, its rows trimmed and rebuilt through
' the shared AddDiscountToDoc, AddMaliatToDoc, AddAvarezToDoc and AddVisitorToDoc helpers, and is
' handed to DocInvoiceInterface when Remain is not 0. All members are Shared and the class holds
' no fields; Option Compare Text makes this file's string comparisons text-based.
Option Compare Text

Public Class DocTemplate

#Region "Delete Doc"
    ''' <summary>
    ''' Asks for confirmation and deletes a stored document, returning True only when Doc.DeleteDoc
    ''' was reached without error. When both DocCode and DetailCode are 0 it exits at once with
    ''' False. Any prompt answered other than with Yes also ends in False, as do the blocking checks
    ''' and any caught exception. The checks run in a fixed order: document type, user confirmation,
    ''' the large-document prompt, return links on rows, then forward links. Each one can stop the
    ''' delete before the next one runs.
    ''' </summary>
    Shared Function DeleteDoc(ByVal DocCode As Integer, Optional ByVal DetailCode As Integer = 0, Optional ByVal LinkErrMsg As String = "", Optional ByVal CheckForViewDoc As Boolean = True) As Boolean
        'CheckForViewDoc :: if doc more than 2 row in doc case for checking when user want delete doc that more than 2 row for view line by line by user

        If DetailCode = 0 AndAlso DocCode = 0 Then Exit Function

        Dim Doc As DocumentCls = Nothing
        ' OldDocLinkTo receives the integer codes from Doc.LinkTo, while myOldDocLinkTo collects a
        ' DocumentCls loaded for each of them. The latter is what Doc.DeleteDoc receives, and it
        ' stays empty when the document links to nothing.
        Dim OldDocLinkTo As New Collection
        Dim myOldDocLinkTo As New Collection

        Try
            ' The document is loaded from DocCode and DetailCode together. A load failure raises
            ' an exception that the outer Catch reports through MyErrorMsgBox, giving False.
            Doc = New DocumentCls(DocCode, DetailCode)

            ' A document whose Type is 1 is refused with the
            ' OpeningBalance_DocumentCanNotDeleteErr message before the user is asked anything;
            ' DeleteDocInvoice has no such check.
            If Doc.Type = 1 Then
                PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.OpeningBalance_DocumentCanNotDeleteErr, Nothing, "")
                Exit Function
            End If

            ' DocumentCls.DontInformForDocDelete is a shared flag: when it is set, every caller
            ' skips the yes/no confirmation that names Doc.DocCode. Otherwise any answer but Yes
            ' exits with False, and the default button is No.
            If DocumentCls.DontInformForDocDelete = False Then
                Dim R As MsgBoxResult = PelvaVel.MyMsg.MyMsgBox(String.Format(My.Resources.DeleteDocMsg, Doc.DocCode), MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Nothing, "")
                If R <> MsgBoxResult.Yes Then Exit Function
            End If

            ' With CheckForViewDoc on, a document of three or more rows gets a three-way prompt:
            ' Yes continues with the delete, Cancel returns False, and No opens the document for
            ' review. Because And does not short-circuit, DocRows.Count is read even when
            ' CheckForViewDoc is False.
            If CheckForViewDoc = True And Doc.DocRows.Count > 2 Then
                Dim Ret As Microsoft.VisualBasic.MsgBoxResult = PelvaVel.MyMsg.MyMsgBox(My.Resources.DeleteDocMoreeThan2rowsMsg, MsgBoxStyle.Critical Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton2, "", Nothing, "")
                If Ret = MsgBoxResult.Cancel Then
                    Return False
                ElseIf Ret = MsgBoxResult.No Then
                    ' After the review window is shown, the document is reloaded only to see
                    ' whether it still exists. Whether it is found or EXPDocumentNotFoundException
                    ' is raised, the method returns False, so choosing No never reaches
                    ' Doc.DeleteDoc in this call.
                    DocShowForm.CustomShow(Doc.DocCode, 0)
                    Try
                        Dim New_Doc As New DocumentCls(Doc.DocCode, 0)
                        Return False
                    Catch ex As DocumentCls.EXPDocumentNotFoundException
                        Return False
                    End Try
                End If
            End If

            'compare rtn with 0
            For Each DetR As DocRowCls In Doc.DocRows
                ' Any row with a non-zero LinkRtnFrom, LinkRtnTo or LinkRtnMain blocks the delete
                ' with DocRowRelationToOhterDocErr. A document saved by CheckInOutFromPerson below
                ' carries LinkRtnFrom and LinkRtnMain on its back row, so it is refused here
                ' whenever those values are non-zero.
                If DetR.LinkRtnFrom <> 0 Or DetR.LinkRtnTo <> 0 Or DetR.LinkRtnMain <> 0 Then
                    PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.DocRowRelationToOhterDocErr, Nothing, "")
                    Return False
                End If
            Next

            OldDocLinkTo = Doc.LinkTo
            If OldDocLinkTo.Count > 0 Then
                Dim msg As String
                ' Each linked code is loaded as a whole document (detail code 0), so its ToString
                ' can be listed in the warning and the loaded object can be passed on to
                ' Doc.DeleteDoc. A code that fails to load throws into the outer Catch.
                For Each lngDType As Integer In OldDocLinkTo
                    myOldDocLinkTo.Add(New DocumentCls(lngDType, 0))
                Next
                msg = ""
                For Each Cdoc As DocumentCls In myOldDocLinkTo
                    msg &= Cdoc.ToString & vbNewLine
                Next

                ' The joined ToString lines, one per linked document, go into the message box's
                ' third argument beside ErrorOnDeleteDocForLinkWarning; only an explicit Yes lets
                ' the delete go on.
                If PelvaVel.MyMsg.MyMsgBox(My.Resources.ErrorOnDeleteDocForLinkWarning, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, msg, Nothing, "") <> MsgBoxResult.Yes Then
                    Return False
                End If
            End If
            ' Doc.DeleteDoc receives the loaded linked documents rather than their codes, which is
            ' why each was built as a DocumentCls above.
            Doc.DeleteDoc(myOldDocLinkTo)

            Return True
        Catch ex2 As Exception
            ' Errors are shown with ErrorOnDeleteDocMSG and are not rethrown, so the caller only
            ' sees the function's default False.
            PelvaVel.MyMsg.MyErrorMsgBox(ex2, My.Resources.ErrorOnDeleteDocMSG, False, "")
        End Try
    End Function

    ''' <summary>
    ''' Follows the same sequence and shows the same prompts as DeleteDoc, with three differences.
    ''' There is no Type 1 refusal. The deletion runs through Doc.DeleteDoc with the command
    ''' CurrentCMD that the caller supplies. Exceptions are rethrown instead of shown, so the caller
    ''' decides how to report them.
    ''' </summary>
    Shared Function DeleteDocInvoice(ByVal DocCode As Integer, ByVal DetailCode As Integer, ByVal CurrentCMD As PelvaVel.MySqlServer.CustomCommand, Optional ByVal LinkErrMsg As String = "", Optional ByVal CheckForViewDoc As Boolean = True) As Boolean
        'CheckForViewDoc :: if doc more than 2 row in doc case for checking when user want delete doc that more than 2 row for view line by line by user

        If DetailCode = 0 AndAlso DocCode = 0 Then Exit Function

        Dim Doc As DocumentCls = Nothing
        Dim OldDocLinkTo As New Collection
        Dim myOldDocLinkTo As New Collection

        Try
            Doc = New DocumentCls(DocCode, DetailCode)

            If DocumentCls.DontInformForDocDelete = False Then
                Dim R As MsgBoxResult = PelvaVel.MyMsg.MyMsgBox(String.Format(My.Resources.DeleteDocMsg, Doc.DocCode), MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Nothing, "")
                If R <> MsgBoxResult.Yes Then Exit Function
            End If

            If CheckForViewDoc = True And Doc.DocRows.Count > 2 Then
                Dim Ret As Microsoft.VisualBasic.MsgBoxResult = PelvaVel.MyMsg.MyMsgBox(My.Resources.DeleteDocMoreeThan2rowsMsg, MsgBoxStyle.Critical Or MsgBoxStyle.YesNoCancel Or MsgBoxStyle.DefaultButton2, "", Nothing, "")
                If Ret = MsgBoxResult.Cancel Then
                    Return False
                ElseIf Ret = MsgBoxResult.No Then
                    DocShowForm.CustomShow(Doc.DocCode, 0)
                    Try
                        Dim New_Doc As New DocumentCls(Doc.DocCode, 0)
                        Return False
                    Catch ex As DocumentCls.EXPDocumentNotFoundException
                        Return False
                    End Try
                End If
            End If

            'compare rtn with 0
            For Each DetR As DocRowCls In Doc.DocRows
                If DetR.LinkRtnFrom <> 0 Or DetR.LinkRtnTo <> 0 Or DetR.LinkRtnMain <> 0 Then
                    PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.DocRowRelationToOhterDocErr, Nothing, "")
                    Return False
                End If
            Next

            OldDocLinkTo = Doc.LinkTo
            If OldDocLinkTo.Count > 0 Then
                Dim msg As String
                For Each lngDType As Integer In OldDocLinkTo
                    myOldDocLinkTo.Add(New DocumentCls(lngDType, 0))
                Next
                msg = ""
                For Each Cdoc As DocumentCls In myOldDocLinkTo
                    msg &= Cdoc.ToString & vbNewLine
                Next

                If PelvaVel.MyMsg.MyMsgBox(My.Resources.ErrorOnDeleteDocForLinkWarning, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, msg, Nothing, "") <> MsgBoxResult.Yes Then
                    Return False
                End If
            End If
            Doc.DeleteDoc(myOldDocLinkTo, CurrentCMD)

            Return True
        Catch ex2 As Exception
            ' Throw ex2 passes the same exception object up to the caller, whereas DeleteDoc shows
            ' the message itself and returns False.
            Throw ex2
        End Try
    End Function
#End Region

    ''' <summary>
    ''' Opens a new, unsaved two-row document for receiving a check: a CheckInDocRow whose Belongto
    ''' is ActiveCode, and a Person row from CreateDocRow set to AmountOut. The result is whatever
    ''' the chosen form's CustomShow returns; on an exception the error is shown and the method
    ''' returns False.
    ''' </summary>
    Shared Function CheckInFromPerson(ByVal ActiveCode As Integer,
                                 ByVal NonShowModal As Boolean) As Boolean
        Dim R As Boolean
        Try
            Dim CheckInDocRowObject As New CheckInDocRow

            ' CreateDocRow loads the account for ActiveCode when it is positive; for 0 or less it
            ' starts from the Person placeholder.
            Dim CashDocRowObj As DocRowCls = CreateDocRow(ActiveCode, DocRowCls.AmountStatusEnum.AmountOut, AccountCls.CSTAcountCode0.Person)

            CheckInDocRowObject.Belongto = ActiveCode

            Dim doc As DocumentCls = New DocumentCls(New DocRowCls() {CheckInDocRowObject, CashDocRowObj})

            ' ComplexDocPrefered chooses between the general DocumentForm and the simple check-in
            ' form. Both receive the same unsaved document with False as the second argument, the
            ' value EditDoc uses, while ViewDoc passes True.
            If ProgramSetting.Doc.ComplexDocPrefered Then
                R = DocumentForm.CustomShow(doc, False, NonShowModal, False)
            Else
                R = DocSimpleCheckinForm.CustomShow(doc, False, NonShowModal)
            End If

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function

    ''' <summary>
    ''' Builds an unsaved document that moves a received check to a cost account: a Cost row
    ''' (AmountIn) from CreateDocRow and a CheckInOutDocRow. When CheckCode is positive, the check
    ''' is loaded into the row's CheckIn, and its source document is read only to copy ProjectID.
    ''' When CheckCode is 0 or less, CheckIn is left as the constructor made it.
    ''' </summary>
    Shared Function CheckInOutToCost(ByVal ActiveCode As Integer,
                                     ByVal CheckCode As Integer,
                                     ByVal NonShowModal As Boolean) As Boolean
        Dim R As Boolean
        Try
            Dim CashDocRowObj As DocRowCls = CreateDocRow(ActiveCode, DocRowCls.AmountStatusEnum.AmountIn, AccountCls.CSTAcountCode0.Cost)

            Dim CheckInOutDocRowObject As New CheckInOutDocRow
            Dim CheckInDoc As DocumentCls = Nothing
            If CheckCode > 0 Then
                CheckInOutDocRowObject.CheckIn = New CheckInDocRow(CheckCode)
                CheckInDoc = New DocumentCls(CheckInOutDocRowObject.CheckIn.DocCode, 0)
            End If
            Dim doc As DocumentCls

            doc = New DocumentCls(New DocRowCls() {CashDocRowObj, CheckInOutDocRowObject})
            If CheckInDoc IsNot Nothing Then
                doc.ProjectID = CheckInDoc.ProjectID
            End If
            ' The last argument is True only when an existing check was loaded. IIf returns
            ' Object, which converts implicitly to the Boolean parameter.
            R = DocumentForm.CustomShow(doc, False, NonShowModal, IIf(CheckInDoc Is Nothing, False, True))
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function
    ''' <summary>
    ''' Opens an unsaved document for issuing a check to a person: a CheckOUTDocRow tied to
    ''' ActiveCode and BankCode, and a Person row set to AmountIn. It is shown in the general form
    ''' or the simple check-out form according to ComplexDocPrefered.
    ''' </summary>
    Shared Function CheckOutToPerson(ByVal ActiveCode As Integer,
                                     ByVal BankCode As Integer,
                                     ByVal NonShowModal As Boolean) As Boolean
        Dim R As Boolean
        Try
            Dim CashDocRowObj As DocRowCls = CreateDocRow(ActiveCode, DocRowCls.AmountStatusEnum.AmountIn, AccountCls.CSTAcountCode0.Person)

            Dim CheckOUTDocRowObject As New CheckOUTDocRow
            CheckOUTDocRowObject.Belongto = ActiveCode
            CheckOUTDocRowObject.BankCode = BankCode

            Dim doc As DocumentCls = New DocumentCls(New DocRowCls() {CheckOUTDocRowObject, CashDocRowObj})

            If ProgramSetting.Doc.ComplexDocPrefered Then
                R = DocumentForm.CustomShow(doc, False, NonShowModal, False)
            Else
                R = DocSimpleCheckOUTForm.CustomShow(doc, False, NonShowModal)
            End If
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function
    ''' <summary>
    ''' Like CheckOutToPerson, but the counter row is a Cost account and Belongto is not set on the
    ''' check-out row. It always uses DocumentForm, whatever ComplexDocPrefered says.
    ''' </summary>
    Shared Function CheckOutToCost(ByVal ActiveCode As Integer,
                                   ByVal BankCode As Integer,
                                   ByVal NonShowModal As Boolean) As Boolean
        Dim R As Boolean
        Try

            Dim CashDocRowObj As DocRowCls = CreateDocRow(ActiveCode, DocRowCls.AmountStatusEnum.AmountIn, AccountCls.CSTAcountCode0.Cost)

            Dim CheckOUTDocRowObject As New CheckOUTDocRow
            CheckOUTDocRowObject.BankCode = BankCode

            Dim doc As DocumentCls = New DocumentCls(New DocRowCls() {CheckOUTDocRowObject, CashDocRowObj})

            R = DocumentForm.CustomShow(doc, False, NonShowModal, False)

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function
    ''' <summary>
    ''' Hands an empty new DocumentCls to the person-group simple form regardless of
    ''' ComplexDocPrefered and returns its CustomShow result.
    ''' </summary>
    Shared Function DocForPersonGroup(ByVal NonShowModal As Boolean) As Boolean
        Dim R As Boolean
        Try
            Dim doc As New DocumentCls
            R = DocSimplePersonGroupForm.CustomShow(doc, False, NonShowModal)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function

    ''' <summary>
    ''' Saves, without showing any form, a document that settles an issued check against its bank.
    ''' The document holds a CheckOutOutDocRow built from the stored CheckOUTDocRow and a BankDocRow
    ''' on the check's BankCode. The bank row has the same Amount, is set to AmountOut, and takes
    ''' the check serial as Number. The method returns the new DocCode; exceptions are not shown
    ''' here but propagate to the caller.
    ''' </summary>
    Shared Function CheckOutToBank(ByVal CheckCode As Integer) As Integer

        Try
            Dim CheckOUTDocRowObject As New CheckOUTDocRow(CheckCode)

            ' The check's own document is loaded only so the new document can inherit its
            ' ProjectID.
            Dim doc As New DocumentCls(CheckOUTDocRowObject.DocCode, 0)

            Dim CheckOutOutDocRowObject As New CheckOutOutDocRow(CheckOUTDocRowObject)
            Dim BankDocRowObject As New BankDocRow(New BankAccount(CheckOutOutDocRowObject.CheckOut.BankCode))
            BankDocRowObject.Amount = CheckOutOutDocRowObject.Amount
            BankDocRowObject.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
            BankDocRowObject.Number = CheckOutOutDocRowObject.CheckOut.SerialNo

            Dim doc1 As New DocumentCls(New DocRowCls() {CheckOutOutDocRowObject, BankDocRowObject})
            doc1.ProjectID = doc.ProjectID
            ' Save(True) runs with no form in between, so the returned DocCode is the caller's
            ' only handle on the new document.
            doc1.Save(True)
            Return doc1.DocCode
        Catch ex As SqlClient.SqlException
            ' SQL error number 50202 raised by the save is turned into a CustomException carrying
            ' CheckHasBeenUsedBefor. Any other SqlException is rethrown unchanged, and non-SQL
            ' exceptions are not caught at all.
            If ex.Number = 50202 Then
                Throw New PelvaVel.MyObjects.CustomException(My.Resources.CheckHasBeenUsedBefor)
            Else
                Throw ex
            End If
        End Try

    End Function

    ''' <summary>
    ''' Builds a document for an issued check from CheckCode. With NotSave_ShowIT, the document
    ''' holds only the CheckOutOutDocRow and is opened through EditDoc for the user to complete.
    ''' Otherwise a counter row on the check's Belongto account is added, with the same Amount and
    ''' set to AmountOut, and the document is saved at once. Either way the method returns
    ''' doc.DocCode; after the EditDoc path that is whatever the document carries when the form
    ''' returns.
    ''' </summary>
    Shared Function EsterdadCheck(ByVal CheckCode As Integer, ByVal NotSave_ShowIT As Boolean,
                                  ByVal NonShowModal As Boolean) As Integer

        Try
            Dim CheckOutOutDocRowObject As New CheckOutOutDocRow(New CheckOUTDocRow(CheckCode))

            Dim doc As DocumentCls

            If NotSave_ShowIT Then
                doc = New DocumentCls(New DocRowCls() {CheckOutOutDocRowObject})
                EditDoc(doc, NonShowModal)
            Else
                ' The counter account is the one the check-out row belongs to, loaded through
                ' AccountCls with the same arguments used elsewhere for existing accounts.
                Dim accObj As New DocRowCls(New AccountCls(CheckOutOutDocRowObject.CheckOut.Belongto, 0, False))

                accObj.Amount = CheckOutOutDocRowObject.Amount
                accObj.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut

                doc = New DocumentCls(New DocRowCls() {CheckOutOutDocRowObject, accObj})
                doc.Save(True)
            End If

            Return doc.DocCode
        Catch ex1 As SqlClient.SqlException
            ' Same mapping of SQL error 50202 to CheckHasBeenUsedBefor as CheckOutToBank; other
            ' SQL errors are rethrown.
            If ex1.Number = 50202 Then
                Throw New PelvaVel.MyObjects.CustomException(My.Resources.CheckHasBeenUsedBefor)
            Else
                Throw ex1
            End If
        End Try

    End Function

    ''' <summary>
    ''' Opens a person-to-person transfer. ActiveCode's row is AmountIn, and the second row is
    ''' always the Person placeholder (code 0) set to AmountOut, for the user to choose in
    ''' DocumentForm.
    ''' </summary>
    Shared Function PersonToPerson(ByVal ActiveCode As Integer, ByVal NonShowModal As Boolean) As Boolean

        Dim R As Boolean
        Try

            Dim accObj As DocRowCls = CreateDocRow(ActiveCode, DocRowCls.AmountStatusEnum.AmountIn, AccountCls.CSTAcountCode0.Person)

            Dim accObj2 As DocRowCls = CreateDocRow(0, DocRowCls.AmountStatusEnum.AmountOut, AccountCls.CSTAcountCode0.Person)

            Dim doc As DocumentCls = New DocumentCls(New DocRowCls() {accObj, accObj2})
            R = DocumentForm.CustomShow(doc, False, NonShowModal, False)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R

    End Function
    ''' <summary>
    ''' The cost row comes from CostCode (AmountIn). The person side comes from PersonCode, or
    ''' starts as the Person placeholder when PersonCode is zero or less (AmountOut).
    ''' </summary>
    Shared Function PersonToCost(ByVal CostCode As Integer, ByVal PersonCode As Integer, ByVal NonShowModal As Boolean) As Boolean

        Dim R As Boolean
        Try

            ' For example, CostCode 0 and PersonCode 42 give a Cost placeholder row on AmountIn
            ' plus a row for the loaded account 42 on AmountOut.
            Dim accObj As DocRowCls = CreateDocRow(CostCode, DocRowCls.AmountStatusEnum.AmountIn, AccountCls.CSTAcountCode0.Cost)

            Dim accObj2 As DocRowCls = CreateDocRow(PersonCode, DocRowCls.AmountStatusEnum.AmountOut, AccountCls.CSTAcountCode0.Person)

            Dim doc As DocumentCls = New DocumentCls(New DocRowCls() {accObj, accObj2})
            R = DocumentForm.CustomShow(doc, False, NonShowModal, False)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R

    End Function
    ''' <summary>
    ''' Opens a cash-versus-person document in which the caller picks the person row's AmountStatus
    ''' and the cash row takes Tools.NotStatus of it, so one argument sets both sides. The cash row
    ''' always uses AppVar.CashAccoutCode, falling back to the Cash placeholder if that code is 0 or
    ''' less.
    ''' </summary>
    Shared Function CashToPerson(ByVal ActiveCode As Integer,
                                 ByVal AmountStatus As DocRowCls.AmountStatusEnum,
                                  ByVal NonShowModal As Boolean) As Boolean
        Dim R As Boolean
        Try

            Dim accObj As DocRowCls = CreateDocRow(AppVar.CashAccoutCode, Tools.NotStatus(AmountStatus), AccountCls.CSTAcountCode0.Cash)

            Dim accObj2 As DocRowCls = CreateDocRow(ActiveCode, AmountStatus, AccountCls.CSTAcountCode0.Person)

            Dim doc As DocumentCls = New DocumentCls(New DocRowCls() {accObj, accObj2})

            If ProgramSetting.Doc.ComplexDocPrefered Then
                R = DocumentForm.CustomShow(doc, False, NonShowModal, False)
            Else
                R = DocSimpleCashPersonForm.CustomShow(doc, False, NonShowModal)
            End If
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function
    ''' <summary>
    ''' Shared row factory. A positive Code loads that existing account, while 0 or a negative code
    ''' builds a placeholder AccountCls from Code0, cast to CSTAcountCode0, with an empty title. The
    ''' returned row has only AmountStatus set. Callers pass CSTAcountCode0 members as Code0; they
    ''' become Integer for the parameter and are cast back here.
    ''' </summary>
    Private Shared Function CreateDocRow(ByVal Code As Integer, ByVal AmountStatus As DocRowCls.AmountStatusEnum, ByVal Code0 As Integer) As DocRowCls

        Dim acc As AccountCls
        If Code > 0 Then
            acc = New AccountCls(Code, 0, False)
        Else
            acc = New AccountCls(CType(Code0, AccountCls.CSTAcountCode0), "", False)
        End If
        ' Assigning to the function name sets the return value, and the next line then sets
        ' AmountStatus on that same row before the function ends.
        CreateDocRow = New DocRowCls(acc)
        CreateDocRow.AmountStatus = AmountStatus
    End Function
    ''' <summary>
    ''' Puts a cash row on AmountOut against a Cost row on AmountIn for ActiveCode, shown in the
    ''' general form or the simple cash-cost form.
    ''' </summary>
    Shared Function CashToCost(ByVal ActiveCode As Integer, ByVal NonShowModal As Boolean) As Boolean

        Dim R As Boolean

        Try
            Dim accObj As DocRowCls = CreateDocRow(AppVar.CashAccoutCode, DocRowCls.AmountStatusEnum.AmountOut, AccountCls.CSTAcountCode0.Cash)

            Dim accObj2 As DocRowCls = CreateDocRow(ActiveCode, DocRowCls.AmountStatusEnum.AmountIn, AccountCls.CSTAcountCode0.Cost)

            Dim doc As DocumentCls = New DocumentCls(New DocRowCls() {accObj, accObj2})

            If ProgramSetting.Doc.ComplexDocPrefered Then
                R = DocumentForm.CustomShow(doc, False, NonShowModal, False)
            Else
                R = DocSimpleCashCostForm.CustomShow(doc, False, NonShowModal)
            End If

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function
    ''' <summary>
    ''' Puts a cash row on AmountOut against a BankDocRow whose AmountStatus is left as BankDocRow's
    ''' constructor sets it. BankToCash and BaskHavalehToPerson set the bank side to AmountOut
    ''' explicitly.
    ''' </summary>
    Shared Function CashToBank(ByVal BankCode As Integer, ByVal NonShowModal As Boolean) As Boolean

        Dim R As Boolean
        Try
            Dim bnk As BankAccount
            ' For an Integer, BankCode = Nothing is the same as BankCode = 0, so 0 yields an
            ' unselected BankAccount and any other value loads that bank.
            If BankCode = Nothing Then
                bnk = New BankAccount
            Else
                bnk = New BankAccount(BankCode)
            End If

            Dim accObj As DocRowCls = CreateDocRow(AppVar.CashAccoutCode, DocRowCls.AmountStatusEnum.AmountOut, AccountCls.CSTAcountCode0.Cash)

            Dim accObj2 As New BankDocRow(bnk)

            Dim doc As DocumentCls = New DocumentCls(New DocRowCls() {accObj, accObj2})
            If ProgramSetting.Doc.ComplexDocPrefered Then
                R = DocumentForm.CustomShow(doc, False, NonShowModal, False)
            Else
                R = DocSimpleCashBankForm.CustomShow(doc, False, NonShowModal)
            End If
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function
    ''' <summary>
    ''' Sets the bank row to AmountOut and the cash row to AmountIn. The bank row is placed first in
    ''' the row array, the reverse of CashToBank, and only DocumentForm is used.
    ''' </summary>
    Shared Function BankToCash(ByVal BankCode As Integer, ByVal NonShowModal As Boolean) As Boolean

        Dim R As Boolean
        Try
            Dim bnk As BankAccount
            If BankCode = Nothing Then
                bnk = New BankAccount
            Else
                bnk = New BankAccount(BankCode)
            End If

            Dim accObj As DocRowCls = CreateDocRow(AppVar.CashAccoutCode, DocRowCls.AmountStatusEnum.AmountIn, AccountCls.CSTAcountCode0.Cash)

            Dim accObj2 As New BankDocRow(bnk)
            accObj2.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut

            Dim doc As DocumentCls = New DocumentCls(New DocRowCls() {accObj2, accObj})
            R = DocumentForm.CustomShow(doc, False, NonShowModal, False)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function

#Region "PublicDocplan"
    ''' <summary>
    ''' Opens an invoice's accounting document for the user instead of saving it, returning the
    ''' form's result. With an existing FK_DocsysCode, the stored document is reloaded and only its
    ''' discount row and invoice row are refreshed. Without one, a fresh document is built with the
    ''' invoice row, an optional person row, and discount, Maliat and Avarez rows. Visitor rows are
    ''' rebuilt in both cases. There is no Try block, so exceptions reach the caller; the settlement
    ''' methods below call this method as their fallback when Remain is not 0.
    ''' </summary>
    Shared Function DocInvoiceInterface(ByVal Invoice As InvoiceCls) As Boolean
        Dim doc As DocumentCls
        If Invoice.FK_DocsysCode > 0 Then
            ' The stored document is located by detail code (DocCode 0, DetailCode FK_DocsysCode),
            ' and Convert is called before any rows change, as in the other edit paths here.
            doc = New DocumentCls(0, Invoice.FK_DocsysCode)
            doc.DocDate = Invoice.InvoiceDate
            doc.ProjectID = Invoice.ProjectID
            doc.Convert()
            ' Only the discount row is reconciled in this branch; Maliat and Avarez rows stay as
            ' they were stored.
            UpdateDiscountDocRow(doc, Invoice)

            ' The row whose DetailCode equals FK_DocsysCode gets the current Invoice object;
            ' DirectCast throws InvalidCastException if that row is not an InvoiceDocRow.
            For Each Drc As DocRowCls In doc.DocRows
                If Drc.DetailCode = Invoice.FK_DocsysCode Then
                    DirectCast(Drc, InvoiceDocRow).Invoice = Invoice
                End If
            Next
        Else
            doc = New DocumentCls
            ' Currency rates are copied onto the document before any row is added, and only when
            ' the invoice uses a currency slot (CurNo not 0).
            If Invoice.CurNo <> 0 Then ChangeCurrencyDocOfInvoice(doc, Invoice)

            Dim InvoiceDocRowObj As New InvoiceDocRow(Invoice)
            doc.AddRow(InvoiceDocRowObj)
            doc.DocDate = Invoice.InvoiceDate
            doc.ProjectID = Invoice.ProjectID
            ' With AutoPutFactorInNaghdiInvoice on and a positive customer account, a row for that
            ' account is added with no amount set here. The non-short-circuit And evaluates both
            ' operands.
            If ProgramSetting.Invoice.AutoPutFactorInNaghdiInvoice And Invoice.FK_AccountSysCode > 0 Then
                Dim PersonacccountObj As New DocRowCls(New AccountCls(Invoice.FK_AccountSysCode, 0, False))
                doc.AddRow(PersonacccountObj)
            End If

            AddDiscountToDoc(doc, Invoice)

            AddMaliatToDoc(doc, Invoice)

            AddAvarezToDoc(doc, Invoice)
        End If
        ' Runs on both branches. AddVisitorToDoc first flags earlier visitor rows for deletion, so
        ' a reloaded document's old visitor rows are flagged before new ones are added.
        AddVisitorToDoc(doc, Invoice)
        If ProgramSetting.Doc.ComplexDocPrefered Then
            Return DocumentForm.CustomShow(doc, False, False, False)
        Else
            ' With simple forms preferred, DocSimpleInvoiceOutForm is used only when its CheckDoc
            ' accepts the document; anything it rejects falls back to DocumentForm.
            If DocSimpleInvoiceOutForm.CheckDoc(doc) Then
                Return DocSimpleInvoiceOutForm.CustomShow(doc, False, False)
            Else
                Return DocumentForm.CustomShow(doc, False, False, False)
            End If
        End If
    End Function
#End Region

    ''' <summary>
    ''' Settles an invoice against the cash account. For a new invoice (FK_DocsysCode 0 or less), it
    ''' builds an invoice row and a cash row for the full settlement amount and saves without a
    ''' form, returning whether a DocCode was assigned. For an invoice that already has a document,
    ''' it rewrites that document around the cash row and saves only when Remain is 0. Otherwise it
    ''' hands the invoice to DocInvoiceInterface for manual editing.
    ''' </summary>
    Shared Function InvoiceToCash(ByVal Invoice As InvoiceCls) As Boolean
        Dim R As Boolean
        Try
            'Converting doc to human readable Variable
            Dim DocTyp As DocRowCls.DocRowTypeCst
            Dim changeDoc As Boolean = False

            If Invoice.FK_DocsysCode > 0 Then

                Dim D As New DocumentCls(0, Invoice.FK_DocsysCode)
                D.DocDate = Invoice.InvoiceDate
                D.ProjectID = Invoice.ProjectID

                D.Convert()

                ' Maps the invoice type to the row type of its invoice row. TransferOut and
                ' TransferIn share Transfer, and any other type leaves DocTyp at the enum's
                ' default value.
                Select Case Invoice.Type
                    Case InvoiceCls.InvoiveTypeCST.Buy
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceBuy
                    Case InvoiceCls.InvoiveTypeCST.FromBuy
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceFromBuy
                    Case InvoiceCls.InvoiveTypeCST.FromSell
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceFromSell
                    Case InvoiceCls.InvoiveTypeCST.Sell2
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceSell
                    Case InvoiceCls.InvoiveTypeCST.TransferOut, InvoiceCls.InvoiveTypeCST.TransferIn
                        DocTyp = DocRowCls.DocRowTypeCst.Transfer
                End Select

                Dim InvoiceDocrowObject As InvoiceDocRow
                Dim FactorData As DocRowCls

                ' If no row of that type exists, CType yields Nothing and setting .Invoice throws;
                ' the outer Catch reports that as an error with a False result.
                InvoiceDocrowObject = CType(D.GetSpecialDocRow(DocTyp), InvoiceDocRow)

                With InvoiceDocrowObject
                    .Invoice = Invoice
                    .Comment = Nothing
                End With

                ' FactorData is the row GetSpecialDocRow returns for 7. This method reuses it as
                ' the cash side, and it may be Nothing.
                FactorData = D.GetSpecialDocRow(7)

                ' The document is left as it is only when it has exactly two rows including a
                ' FactorData row. With three rows including a FactorData row, the warning is
                ' skipped when the GetSpecialDocRow(0) row exists with a zero Amount. Every other
                ' shape shows InvoiceSavedNotCashMsg, and any answer but Yes returns False.
                If D.DocRows.Count <> 2 Or FactorData Is Nothing Then
                    If D.DocRows.Count = 3 And FactorData IsNot Nothing Then

                        Dim TheOtherAccoountObject As DocRowCls = D.GetSpecialDocRow(0)

                        If TheOtherAccoountObject Is Nothing OrElse TheOtherAccoountObject.Amount <> 0 Then
                            If PelvaVel.MyMsg.MyMsgBox(My.Resources.InvoiceSavedNotCashMsg, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then Return False
                        End If
                    Else

                        If PelvaVel.MyMsg.MyMsgBox(My.Resources.InvoiceSavedNotCashMsg, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then Return False

                    End If
                    ' Rows other than the invoice row and FactorData are trimmed: a row on the
                    ' invoice's customer account stays with Amount cleared, and every other one is
                    ' marked for deletion. For example, four rows holding the invoice, FactorData,
                    ' the customer and a fee account leave the customer row with a cleared amount
                    ' and flag the fee row.
                    For Each DRCO As DocRowCls In D.DocRows
                        If Not (Object.ReferenceEquals(DRCO, InvoiceDocrowObject) Or Object.ReferenceEquals(DRCO, FactorData)) Then
                            If DRCO.AccountCode = Invoice.FK_AccountSysCode Then
                                DRCO.Amount = Nothing
                            Else
                                DRCO.MarkForDelete = True
                            End If
                        End If
                    Next
                End If
                ' An existing FactorData row has its amount cleared before Remain is read; when
                ' none exists, a new row on AppVar.CashAccoutCode is added. In both cases its
                ' comment is then cleared and its status set to AmountOut.
                If FactorData IsNot Nothing Then
                    FactorData.Amount = Nothing
                Else
                    FactorData = New DocRowCls(New AccountCls(AppVar.CashAccoutCode, 0, False))

                    D.AddRow(FactorData)
                End If
                FactorData.Comment = Nothing
                FactorData.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut

                'discount
                AddDiscountToDoc(D, Invoice)

                AddMaliatToDoc(D, Invoice)

                AddAvarezToDoc(D, Invoice)

                ' The cash row takes D.Remain once the discount, Maliat and Avarez rows are in.
                ' Visitor rows are added afterwards; each visitor pair carries equal amounts with
                ' opposite statuses.
                FactorData.Amount = D.Remain
                AddVisitorToDoc(D, Invoice)
                ' Only a document whose Remain is 0 is saved directly. Otherwise D is discarded,
                ' and DocInvoiceInterface reloads the stored document by FK_DocsysCode and opens
                ' it for the user.
                If D.Remain = 0 Then
                    D.Save(True)
                Else
                    R = DocInvoiceInterface(Invoice)
                    Return R
                End If
            Else
                Dim FactorData As New DocRowCls(New AccountCls(AppVar.CashAccoutCode, 0, False))
                Dim InvoiceDocRowObject As New InvoiceDocRow(Invoice)

                ' The settlement amount is the invoice row's Amount plus Maliat plus Avarez minus
                ' the total discount. Each of those three is converted as value × BaseRate /
                ' CurRateDef when CurrencyID is not 0. For example, Amount 1000, Maliat 90, Avarez
                ' 10 and discount 50 give 1050; with BaseRate 3 and CurRateDef 2 the three become
                ' 135, 15 and 75, giving 1075. IIf evaluates both arms, so each division runs even
                ' when CurrencyID is 0.
                FactorData.Amount = InvoiceDocRowObject.Amount + IIf(Invoice.CurrencyID = 0, Invoice.InvoiceAmountMaliat, Invoice.InvoiceAmountMaliat * Invoice.BaseRate / Invoice.CurRateDef) + IIf(Invoice.CurrencyID = 0, Invoice.InvoiceAmountAvarez, Invoice.InvoiceAmountAvarez * Invoice.BaseRate / Invoice.CurRateDef) - IIf(Invoice.CurrencyID = 0, Invoice.InvoiceTotalDiscountAmount, Invoice.InvoiceTotalDiscountAmount * Invoice.BaseRate / Invoice.CurRateDef)
                ' The cash row's status is derived from the invoice row's status through
                ' Tools.NotStatus rather than fixed, so it follows the invoice type.
                FactorData.AmountStatus = Tools.NotStatus(InvoiceDocRowObject.AmountStatus)

                Dim D As New DocumentCls(New DocRowCls() {InvoiceDocRowObject, FactorData})
                D.DocDate = Invoice.InvoiceDate
                D.ProjectID = Invoice.ProjectID
                ' Rates are copied after the two rows exist, but before the optional person row
                ' and the extra rows are added.
                If Invoice.CurNo <> 0 Then ChangeCurrencyDocOfInvoice(D, Invoice)

                If ProgramSetting.Invoice.AutoPutFactorInNaghdiInvoice And Invoice.FK_AccountSysCode > 0 Then
                    Dim PersonacccountObj As New DocRowCls(New AccountCls(Invoice.FK_AccountSysCode, 0, False))
                    D.AddRow(PersonacccountObj)
                End If

                AddDiscountToDoc(D, Invoice)

                AddMaliatToDoc(D, Invoice)

                AddAvarezToDoc(D, Invoice)

                AddVisitorToDoc(D, Invoice)

                ' Saved without a form; R is True only when Save assigned a positive DocCode.
                D.Save(True)
                R = D.DocCode > 0
            End If

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function

#Region "InvoiceToAccount"
    ''' <summary>
    ''' Settles an invoice on the customer's account (FK_AccountSysCode). For an existing document,
    ''' it finds the customer's row among the Person rows. If the document has an unexpected shape
    ''' and the user agrees, only that row and the invoice row are kept. The customer row is then
    ''' set to Remain, and the document is saved when Remain is 0 or handed to DocInvoiceInterface
    ''' otherwise. A new invoice gets a customer row, the invoice row and the extra rows, saved at
    ''' once. After a save, payment schedules are created through CreateScadule for the types and
    ''' settings checked below.
    ''' </summary>
    Shared Function InvoiceToAccount(ByVal Invoice As InvoiceCls, Optional ByVal ShowDoc As Boolean = False) As Boolean
        Dim R As Boolean
        Try

            'Converting doc to human readable Variable
            Dim DocTyp As DocRowCls.DocRowTypeCst
            If Invoice.FK_DocsysCode > 0 Then

                Dim D As New DocumentCls(0, Invoice.FK_DocsysCode)
                D.Convert()

                Select Case Invoice.Type
                    Case InvoiceCls.InvoiveTypeCST.Buy
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceBuy
                    Case InvoiceCls.InvoiveTypeCST.FromBuy
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceFromBuy
                    Case InvoiceCls.InvoiveTypeCST.FromSell
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceFromSell
                    Case InvoiceCls.InvoiveTypeCST.Sell2
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceSell
                    Case InvoiceCls.InvoiveTypeCST.TransferOut, InvoiceCls.InvoiveTypeCST.TransferIn
                        DocTyp = DocRowCls.DocRowTypeCst.Transfer
                End Select

                Dim invDocrow As InvoiceDocRow = CType(D.GetSpecialDocRow(DocTyp), InvoiceDocRow)

                invDocrow.Invoice = Invoice
                invDocrow.Comment = Nothing

                Dim PersonacccountObj As DocRowCls
                Dim a_akhar_Personaccount_ro_2_ta_tarif_kardam As Collection
                a_akhar_Personaccount_ro_2_ta_tarif_kardam = Nothing
                D.DocDate = Invoice.InvoiceDate
                D.ProjectID = Invoice.ProjectID
                ' The collection passed in is what the following loop iterates, so
                ' GetSpecialDocRow supplies the document's Person rows through that argument.
                D.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Person, a_akhar_Personaccount_ro_2_ta_tarif_kardam)

                PersonacccountObj = Nothing
                For Each Acc As DocRowCls In a_akhar_Personaccount_ro_2_ta_tarif_kardam

                    If Acc.AccountCode = Invoice.FK_AccountSysCode Then
                        PersonacccountObj = Acc
                        ' The matching row gets Invoice.TotalAmount in the currency column for
                        ' CurNo and zero in the other two. With CurNo 0 or above 3, none of the
                        ' three columns is changed. Exit For keeps the first match.
                        Select Case Invoice.CurNo
                            Case 1
                                PersonacccountObj.Cur1Amount = Invoice.TotalAmount
                                PersonacccountObj.Cur2Amount = 0
                                PersonacccountObj.Cur3Amount = 0
                            Case 2
                                PersonacccountObj.Cur2Amount = Invoice.TotalAmount
                                PersonacccountObj.Cur1Amount = 0
                                PersonacccountObj.Cur3Amount = 0
                            Case 3
                                PersonacccountObj.Cur3Amount = Invoice.TotalAmount
                                PersonacccountObj.Cur1Amount = 0
                                PersonacccountObj.Cur2Amount = 0
                        End Select
                        Exit For
                    End If

                Next

                ' Any document other than exactly two rows with a matching customer row shows
                ' InvoiceSavedNotAccountMsg. After Yes, every row except the invoice row and the
                ' customer row is marked for deletion. Unlike InvoiceToCash, there is no three-row
                ' exemption and no row is kept with a cleared amount.
                If D.DocRows.Count <> 2 Or PersonacccountObj Is Nothing Then
                    If PelvaVel.MyMsg.MyMsgBox(My.Resources.InvoiceSavedNotAccountMsg, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then Return False

                    For Each DRCO As DocRowCls In D.DocRows
                        If Not (Object.ReferenceEquals(DRCO, invDocrow) Or Object.ReferenceEquals(DRCO, PersonacccountObj)) Then
                            DRCO.MarkForDelete = True
                        End If
                    Next
                End If

                ' A found customer row has its amount cleared before Remain is recomputed.
                ' Otherwise a new row on FK_AccountSysCode is added, without the currency columns
                ' set above.
                If PersonacccountObj IsNot Nothing Then

                    PersonacccountObj.Amount = Nothing

                Else
                    PersonacccountObj = New DocRowCls(New AccountCls(Invoice.FK_AccountSysCode, 0, False))

                    D.AddRow(PersonacccountObj)

                End If

                PersonacccountObj.Comment = Nothing
                PersonacccountObj.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut

                AddDiscountToDoc(D, Invoice)
                AddMaliatToDoc(D, Invoice)
                AddAvarezToDoc(D, Invoice)
                AddVisitorToDoc(D, Invoice)

                ' Here visitor rows are added before the customer row takes D.Remain, whereas
                ' InvoiceToCash sets the cash row's amount first.
                PersonacccountObj.Amount = D.Remain
                If D.Remain = 0 Then
                    D.Save(True)
                    ' Schedules are created only after a save, and in this branch only for FromBuy
                    ' and Sell2, each behind its own ProgramSetting flag. The new-document branch
                    ' also covers TransferOut.
                    Select Case Invoice.Type
                        Case InvoiceCls.InvoiveTypeCST.FromBuy
                            If ProgramSetting.Invoice.CreatetScdPayDateMarjoBeInvoice Then D.CreateScadule(Invoice)

                        Case InvoiceCls.InvoiveTypeCST.Sell2
                            If ProgramSetting.Invoice.CreatetScdPayDateSaleInvoice Then D.CreateScadule(Invoice)
                    End Select
                Else
                    ' Same fallback as InvoiceToCash: the edited D is dropped, and the stored
                    ' document is opened through DocInvoiceInterface.
                    R = DocInvoiceInterface(Invoice)
                    Return R
                End If

            Else

                Dim d As New DocumentCls
                Dim accObj As New DocRowCls(New AccountCls(Invoice.FK_AccountSysCode, 0, False))
                Dim InvoiceDocRowObject As New InvoiceDocRow(Invoice)

                ' Uses the same settlement formula as InvoiceToCash, with the status taken as
                ' Tools.NotStatus of the invoice row's.
                accObj.Amount = InvoiceDocRowObject.Amount + IIf(Invoice.CurrencyID = 0, Invoice.InvoiceAmountMaliat, Invoice.InvoiceAmountMaliat * Invoice.BaseRate / Invoice.CurRateDef) + IIf(Invoice.CurrencyID = 0, Invoice.InvoiceAmountAvarez, Invoice.InvoiceAmountAvarez * Invoice.BaseRate / Invoice.CurRateDef) - IIf(Invoice.CurrencyID = 0, Invoice.InvoiceTotalDiscountAmount, Invoice.InvoiceTotalDiscountAmount * Invoice.BaseRate / Invoice.CurRateDef)
                accObj.AmountStatus = Tools.NotStatus(InvoiceDocRowObject.AmountStatus)
                ' The full Invoice.TotalAmount also goes into the currency column for the
                ' invoice's CurNo; on this new row the other columns are not assigned.
                Select Case Invoice.CurNo
                    Case 1
                        accObj.Cur1Amount = Invoice.TotalAmount
                    Case 2
                        accObj.Cur2Amount = Invoice.TotalAmount
                    Case 3
                        accObj.Cur3Amount = Invoice.TotalAmount
                End Select

                d.DocDate = Invoice.InvoiceDate
                d.ProjectID = Invoice.ProjectID
                If Invoice.CurNo <> 0 Then ChangeCurrencyDocOfInvoice(d, Invoice)
                ' The customer row is added before the invoice row, the opposite order from
                ' InvoiceToCash's new-invoice branch.
                d.AddRow(accObj, InvoiceDocRowObject)

                AddDiscountToDoc(d, Invoice)
                AddMaliatToDoc(d, Invoice)
                AddAvarezToDoc(d, Invoice)
                AddVisitorToDoc(d, Invoice)

                d.Save(True)

                Select Case Invoice.Type
                    Case InvoiceCls.InvoiveTypeCST.FromBuy
                        If ProgramSetting.Invoice.CreatetScdPayDateMarjoBeInvoice Then d.CreateScadule(Invoice)

                    Case InvoiceCls.InvoiveTypeCST.Sell2
                        If ProgramSetting.Invoice.CreatetScdPayDateSaleInvoice Then d.CreateScadule(Invoice)

                    Case InvoiceCls.InvoiveTypeCST.TransferOut
                        If ProgramSetting.Invoice.CreatetScdPayDateHavalehInvoice Then d.CreateScadule(Invoice)
                End Select

                ' Returns True when Save assigned a positive DocCode.
                Return d.DocCode > 0
            End If

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function
#End Region

    ''' <summary>
    ''' Settles an invoice against the bank account BankAccountCode, following the pattern of
    ''' InvoiceToAccount. For an existing document, the matching Bank row and the invoice row are
    ''' kept, and the bank row takes D.Remain. A new invoice gets a bank row for the full settlement
    ''' amount and is saved at once. With AutoPutFactorInBankInvoice on, a row on the customer
    ''' account, with no amount set here, is added in both branches. GetFollowNo asks for a
    ''' transaction number only for a new invoice.
    ''' </summary>
    Shared Function InvoiceToBank(ByVal Invoice As InvoiceCls, ByVal BankAccountCode As Integer, Optional ByVal ShowDoc As Boolean = False, Optional ByVal GetFollowNo As Boolean = False) As Boolean
        Dim R As Boolean
        Try
            Dim FollowNo As String = ""
            'Converting doc to human readable Variable
            Dim DocTyp As DocRowCls.DocRowTypeCst
            If Invoice.FK_DocsysCode > 0 Then

                Dim D As New DocumentCls(0, Invoice.FK_DocsysCode)
                D.Convert()

                Select Case Invoice.Type
                    Case InvoiceCls.InvoiveTypeCST.Buy
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceBuy
                    Case InvoiceCls.InvoiveTypeCST.FromBuy
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceFromBuy
                    Case InvoiceCls.InvoiveTypeCST.FromSell
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceFromSell
                    Case InvoiceCls.InvoiveTypeCST.Sell2
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceSell
                    Case InvoiceCls.InvoiveTypeCST.TransferOut, InvoiceCls.InvoiveTypeCST.TransferIn
                        DocTyp = DocRowCls.DocRowTypeCst.Transfer
                End Select

                Dim invDocrow As InvoiceDocRow

                Dim PersonacccountObj As DocRowCls
                Dim a_akhar_Personaccount_ro_2_ta_tarif_kardam As Collection
                invDocrow = CType(D.GetSpecialDocRow(DocTyp), InvoiceDocRow)

                invDocrow.Invoice = Invoice
                invDocrow.Comment = Nothing

                a_akhar_Personaccount_ro_2_ta_tarif_kardam = Nothing
                D.DocDate = Invoice.InvoiceDate
                D.ProjectID = Invoice.ProjectID
                ' Here the collection receives the document's Bank rows. The first one on
                ' BankAccountCode becomes the kept row, held in PersonacccountObj even though it
                ' is a bank row.
                D.GetSpecialDocRow(DocRowCls.DocRowTypeCst.Bank, a_akhar_Personaccount_ro_2_ta_tarif_kardam)

                PersonacccountObj = Nothing
                For Each Acc As DocRowCls In a_akhar_Personaccount_ro_2_ta_tarif_kardam

                    If Acc.AccountCode = BankAccountCode Then PersonacccountObj = Acc : Exit For

                Next

                ' Same shape check as InvoiceToAccount, with the bank row in place of the customer
                ' row.
                If D.DocRows.Count <> 2 Or PersonacccountObj Is Nothing Then
                    If PelvaVel.MyMsg.MyMsgBox(My.Resources.InvoiceSavedNotAccountMsg, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then Return False

                    For Each DRCO As DocRowCls In D.DocRows
                        If Not (Object.ReferenceEquals(DRCO, invDocrow) Or Object.ReferenceEquals(DRCO, PersonacccountObj)) Then
                            DRCO.MarkForDelete = True
                        End If
                    Next
                End If

                If PersonacccountObj IsNot Nothing Then

                    PersonacccountObj.Amount = Nothing

                Else
                    ' A new BankDocRow gets only its AccountCode here. Its comment, AmountOut
                    ' status and Remain-based amount are set below, for new and found rows alike.
                    PersonacccountObj = New BankDocRow
                    PersonacccountObj.AccountCode = BankAccountCode

                    D.AddRow(PersonacccountObj)

                End If

                PersonacccountObj.Comment = Nothing
                PersonacccountObj.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut

                If ProgramSetting.Invoice.AutoPutFactorInBankInvoice And Invoice.FK_AccountSysCode > 0 Then
                    Dim Personacccount1Obj As New DocRowCls(New AccountCls(Invoice.FK_AccountSysCode, 0, False))
                    D.AddRow(Personacccount1Obj)
                End If

                AddDiscountToDoc(D, Invoice)
                AddMaliatToDoc(D, Invoice)
                AddAvarezToDoc(D, Invoice)

                ' Remain is read after the discount, Maliat and Avarez rows and the optional
                ' customer row are in, but before the visitor rows.
                PersonacccountObj.Amount = D.Remain
                AddVisitorToDoc(D, Invoice)

                If D.Remain = 0 Then
                    D.Save(True)
                Else
                    R = DocInvoiceInterface(Invoice)
                    Return R
                End If
            Else

                Dim bnkDocrow As New BankDocRow

                If GetFollowNo = True Then
                    ' The input box default is "-1", which also serves as the cancel value: "-1"
                    ' aborts with False before anything is built. Without GetFollowNo, FollowNo
                    ' keeps its initial value, and that value becomes the bank row's Number.
                    FollowNo = PelvaVel.MyInput.MyInputBox(My.Resources.InsertTransactionNoMsg, 0, "-1", Nothing, Nothing)
                    If FollowNo = "-1" Then Return False
                End If

                bnkDocrow.AccountCode = BankAccountCode
                Dim InvoiceDocRowObject As New InvoiceDocRow(Invoice)

                bnkDocrow.Amount = InvoiceDocRowObject.Amount + IIf(Invoice.CurrencyID = 0, Invoice.InvoiceAmountMaliat, Invoice.InvoiceAmountMaliat * Invoice.BaseRate / Invoice.CurRateDef) + IIf(Invoice.CurrencyID = 0, Invoice.InvoiceAmountAvarez, Invoice.InvoiceAmountAvarez * Invoice.BaseRate / Invoice.CurRateDef) - IIf(Invoice.CurrencyID = 0, Invoice.InvoiceTotalDiscountAmount, Invoice.InvoiceTotalDiscountAmount * Invoice.BaseRate / Invoice.CurRateDef)
                bnkDocrow.AmountStatus = Tools.NotStatus(InvoiceDocRowObject.AmountStatus)
                bnkDocrow.Number = FollowNo

                Dim D As New DocumentCls
                D.DocDate = Invoice.InvoiceDate
                D.ProjectID = Invoice.ProjectID
                If Invoice.CurNo <> 0 Then ChangeCurrencyDocOfInvoice(D, Invoice)

                ' The bank row is added before the invoice row, as the customer row is in
                ' InvoiceToAccount.
                D.AddRow(bnkDocrow, InvoiceDocRowObject)
                If ProgramSetting.Invoice.AutoPutFactorInBankInvoice And Invoice.FK_AccountSysCode > 0 Then

                    Dim Personacccount1Obj As New DocRowCls(New AccountCls(Invoice.FK_AccountSysCode, 0, False))
                    D.AddRow(Personacccount1Obj)

                End If

                AddDiscountToDoc(D, Invoice)
                AddMaliatToDoc(D, Invoice)
                AddAvarezToDoc(D, Invoice)
                AddVisitorToDoc(D, Invoice)

                D.Save(True)

                Return D.DocCode > 0
            End If

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function

    ''' <summary>
    ''' Pays a new invoice through a POS terminal, and saves the document only after the terminal
    ''' reports success. Editing an invoice that already has a document is refused with
    ''' PosSaveEditInvoiceErr. Every failure is raised as a CustomException and shown by the Catch,
    ''' so the method returns False in those cases. That includes a payment that succeeded but could
    ''' not be saved.
    ''' </summary>
    Shared Function InvoiceToPos(ByVal Invoice As InvoiceCls, ByVal Pos As POS, Optional ByVal ShowDoc As Boolean = False) As Boolean
        Dim R As Boolean
        Try
            If Invoice.FK_DocsysCode > 0 Then Throw New PelvaVel.MyObjects.CustomException(My.Resources.PosSaveEditInvoiceErr)

            Dim bnkDocrow As New BankDocRow
            bnkDocrow.AccountCode = Pos.BanckCode
            ' ISPos and Pos mark the bank row as a terminal payment and give it the terminal
            ' object whose PosPayment is called later. The row's account is the terminal's
            ' BanckCode.
            bnkDocrow.ISPos = True
            bnkDocrow.Pos = Pos
            Dim InvoiceDocRowObject As New InvoiceDocRow(Invoice)

            With bnkDocrow
                .Amount = InvoiceDocRowObject.Amount + IIf(Invoice.CurrencyID = 0, Invoice.InvoiceAmountMaliat, Invoice.InvoiceAmountMaliat * Invoice.BaseRate / Invoice.CurRateDef) + IIf(Invoice.CurrencyID = 0, Invoice.InvoiceAmountAvarez, Invoice.InvoiceAmountAvarez * Invoice.BaseRate / Invoice.CurRateDef) - IIf(Invoice.CurrencyID = 0, Invoice.InvoiceTotalDiscountAmount, Invoice.InvoiceTotalDiscountAmount * Invoice.BaseRate / Invoice.CurRateDef)
                .AmountStatus = Tools.NotStatus(InvoiceDocRowObject.AmountStatus)
            End With

            Dim D As New DocumentCls
            D.DocDate = Invoice.InvoiceDate
            D.ProjectID = Invoice.ProjectID
            If Invoice.CurNo <> 0 Then ChangeCurrencyDocOfInvoice(D, Invoice)

            D.AddRow(bnkDocrow, InvoiceDocRowObject)

            AddDiscountToDoc(D, Invoice)
            AddMaliatToDoc(D, Invoice)
            AddAvarezToDoc(D, Invoice)
            AddVisitorToDoc(D, Invoice)

            ' The balance check comes before PosPayment, so an unbalanced document raises
            ' DocRemainNotZeroException before the terminal is asked for payment.
            If D.Remain <> 0 Then Throw New PelvaVel.MyObjects.CustomException(My.Resources.DocRemainNotZeroException)

            ' PosPayment receives the bank row itself. On success the document is saved, and a
            ' positive DocCode is written back to the terminal transaction through
            ' UpdateTransactionDocCode. If the save leaves DocCode at 0 or less,
            ' PosSuccessAndNotSaveDocErr is raised after the payment has already succeeded.
            If bnkDocrow.Pos.PosPayment(bnkDocrow) Then
                D.Save(True)
                If D.DocCode > 0 Then
                    bnkDocrow.Pos.UpdateTransactionDocCode(bnkDocrow)
                Else
                    Throw New PelvaVel.MyObjects.CustomException(My.Resources.PosSuccessAndNotSaveDocErr)
                End If
                R = D.DocCode > 0
            Else
                Throw New PelvaVel.MyObjects.CustomException(My.Resources.NotSuccessPosPayment)
            End If

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function

    ''' <summary>
    ''' Rebuilds the automatic visitor rows for an invoice. Every row already flagged
    ''' IsVisitorAutoDoc is marked for deletion first, even when the Visitors feature is not
    ''' licensed. Then, for each visitor enabled on the invoice (there are two slots), a pair of
    ''' rows is added: the visitor's own account and the visitor's cost account. The two rows have
    ''' equal amounts, opposite statuses, and each names the other as SeccondAccount.
    ''' </summary>
    Private Shared Sub AddVisitorToDoc(ByVal Doc As DocumentCls, ByVal Invoice As InvoiceCls)

        For Each Drc As DocRowCls In Doc.DocRows
            If Drc.IsVisitorAutoDoc Then
                Drc.MarkForDelete = True
            End If
        Next

        ' AppVar.LockInfo.CheckFeature(Visitors) gates every addition; without the feature the
        ' method only flags the old rows.
        If AppVar.LockInfo.CheckFeature(LockCls.Feature.Visitors) Then

            'visitor 1
            If Invoice.VisitorInDoc = True Then
                Dim VisitorAccountObj As DocRowCls = New DocRowCls(New AccountCls(Invoice.VisitorSyscode, 0, False))
                VisitorAccountObj.IsVisitorAutoDoc = True
                ' The visitor row's comment uses InvoiceNo, while the cost row's comment uses
                ' InvoiceSerial plus the visitor's title.
                VisitorAccountObj.Comment = String.Format(My.Resources.VisitorAutoDocComment, Invoice.InvoiceNo, Invoice.InvoiceDate, Invoice.CustomerName)
                Dim VisitorCostAccountObj As DocRowCls = New DocRowCls(New AccountCls(Invoice.VisitorInfo.VisitorCostAcc, 0, False))
                VisitorCostAccountObj.IsVisitorAutoDoc = True
                VisitorCostAccountObj.Comment = String.Format(My.Resources.VisitorCostAutoDocComment, Invoice.InvoiceSerial, Invoice.InvoiceDate, Invoice.CustomerName, Invoice.VisitorInfo.Title)

                If Invoice.CurrencyID <> 0 Then
                    ' VisitorAmount is converted like the other extra amounts when CurrencyID is
                    ' not 0: for example, 200 with BaseRate 3 and CurRateDef 2 becomes 300.
                    VisitorAccountObj.Amount = Invoice.VisitorAmount * Invoice.BaseRate / Invoice.CurRateDef
                Else
                    VisitorAccountObj.Amount = Invoice.VisitorAmount
                End If
                ' Sell2, FromBuy and TransferOut put the visitor row on AmountOut; Buy, FromSell
                ' and TransferIn put it on AmountIn. Any other type leaves AmountStatus as the new
                ' row starts.
                Select Case Invoice.Type
                    Case InvoiceCls.InvoiveTypeCST.Sell2 : VisitorAccountObj.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                    Case InvoiceCls.InvoiveTypeCST.Buy : VisitorAccountObj.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                    Case InvoiceCls.InvoiveTypeCST.FromSell : VisitorAccountObj.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                    Case InvoiceCls.InvoiveTypeCST.FromBuy : VisitorAccountObj.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                    Case InvoiceCls.InvoiveTypeCST.TransferIn : VisitorAccountObj.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                    Case InvoiceCls.InvoiveTypeCST.TransferOut : VisitorAccountObj.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                End Select

                VisitorAccountObj.SeccondAccount = Invoice.VisitorInfo.VisitorCostAcc
                VisitorCostAccountObj.Amount = VisitorAccountObj.Amount
                ' The cost row takes AmountOut when the visitor row is AmountIn and AmountIn
                ' otherwise, so the two rows sit on opposite sides with the same amount.
                VisitorCostAccountObj.AmountStatus = IIf(VisitorAccountObj.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut, DocRowCls.AmountStatusEnum.AmountIn)
                VisitorCostAccountObj.SeccondAccount = Invoice.VisitorSyscode
                ' A visitor amount of 0 adds neither row of the pair.
                If VisitorAccountObj.Amount <> 0 Then Doc.AddRow(VisitorCostAccountObj, VisitorAccountObj)
            End If

            'visitor 2
            If Invoice.Visitor2InDoc = True Then
                ' The second visitor repeats the same steps with VisitorSyScode2, Visitor2Info and
                ' Visitor2Amount.
                Dim VisitorAccountObj2 As DocRowCls = New DocRowCls(New AccountCls(Invoice.VisitorSyScode2, 0, False))
                VisitorAccountObj2.IsVisitorAutoDoc = True
                VisitorAccountObj2.Comment = String.Format(My.Resources.VisitorAutoDocComment, Invoice.InvoiceNo, Invoice.InvoiceDate, Invoice.CustomerName)
                Dim VisitorCostAccountObj2 As DocRowCls = New DocRowCls(New AccountCls(Invoice.Visitor2Info.VisitorCostAcc, 0, False))
                VisitorCostAccountObj2.IsVisitorAutoDoc = True
                VisitorCostAccountObj2.Comment = String.Format(My.Resources.VisitorCostAutoDocComment, Invoice.InvoiceSerial, Invoice.InvoiceDate, Invoice.CustomerName, Invoice.Visitor2Info.Title)

                If Invoice.CurrencyID <> 0 Then
                    VisitorAccountObj2.Amount = Invoice.Visitor2Amount * Invoice.BaseRate / Invoice.CurRateDef
                Else
                    VisitorAccountObj2.Amount = Invoice.Visitor2Amount
                End If

                Select Case Invoice.Type
                    Case InvoiceCls.InvoiveTypeCST.Sell2 : VisitorAccountObj2.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                    Case InvoiceCls.InvoiveTypeCST.Buy : VisitorAccountObj2.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                    Case InvoiceCls.InvoiveTypeCST.FromSell : VisitorAccountObj2.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                    Case InvoiceCls.InvoiveTypeCST.FromBuy : VisitorAccountObj2.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                    Case InvoiceCls.InvoiveTypeCST.TransferIn : VisitorAccountObj2.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                    Case InvoiceCls.InvoiveTypeCST.TransferOut : VisitorAccountObj2.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                End Select

                VisitorAccountObj2.SeccondAccount = Invoice.Visitor2Info.VisitorCostAcc
                VisitorCostAccountObj2.Amount = VisitorAccountObj2.Amount
                VisitorCostAccountObj2.AmountStatus = IIf(VisitorAccountObj2.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut, DocRowCls.AmountStatusEnum.AmountIn)
                VisitorCostAccountObj2.SeccondAccount = Invoice.VisitorSyScode2
                If VisitorAccountObj2.Amount <> 0 Then Doc.AddRow(VisitorCostAccountObj2, VisitorAccountObj2)
            End If

        End If

    End Sub

#Region "Maliat"
    ''' <summary>
    ''' Adds one row for the invoice's Maliat amount when that amount is positive; zero or negative
    ''' adds nothing. Sell2, FromSell and TransferOut use AppVar.MaliatOutAccountCode, while Buy,
    ''' FromBuy and TransferIn use MaliatInAccountCode. Each type also sets its status digit in trs.
    ''' </summary>
    Shared Sub AddMaliatToDoc(ByVal Doc As DocumentCls, ByVal Invoice As InvoiceCls)
        Dim trs As String
        Dim MaliatAccountCode As Integer
        If Invoice.InvoiceAmountMaliat > 0 Then
            trs = ""

            ' trs holds the status as the string "1" or "0", which the AmountStatus assignment
            ' converts implicitly. For a type not listed, trs keeps its initial value and
            ' MaliatAccountCode stays 0.
            Select Case Invoice.Type
                Case InvoiceCls.InvoiveTypeCST.Sell2 : trs = CStr(1) : MaliatAccountCode = AppVar.MaliatOutAccountCode
                Case InvoiceCls.InvoiveTypeCST.Buy : trs = CStr(0) : MaliatAccountCode = AppVar.MaliatInAccountCode
                Case InvoiceCls.InvoiveTypeCST.FromSell : trs = CStr(0) : MaliatAccountCode = AppVar.MaliatOutAccountCode
                Case InvoiceCls.InvoiveTypeCST.FromBuy : trs = CStr(1) : MaliatAccountCode = AppVar.MaliatInAccountCode
                Case InvoiceCls.InvoiveTypeCST.TransferIn : trs = CStr(0) : MaliatAccountCode = AppVar.MaliatInAccountCode
                Case InvoiceCls.InvoiveTypeCST.TransferOut : trs = CStr(1) : MaliatAccountCode = AppVar.MaliatOutAccountCode
            End Select

            Dim MaliatAccountObj As DocRowCls = New DocRowCls(New AccountCls(MaliatAccountCode, 0, False))
            With MaliatAccountObj

                ' Converted as elsewhere: Maliat 90 with BaseRate 3 and CurRateDef 2 gives 135.
                If Invoice.CurrencyID <> 0 Then
                    .Amount = Invoice.InvoiceAmountMaliat * Invoice.BaseRate / Invoice.CurRateDef
                Else
                    .Amount = Invoice.InvoiceAmountMaliat
                End If
                .AmountStatus = trs
            End With

            Doc.AddRow(MaliatAccountObj)
        End If
    End Sub
#End Region


#Region "Avarez"
    ''' <summary>
    ''' Same construction as AddMaliatToDoc, for Avarez. Only positive amounts add a row. Sell2,
    ''' FromSell and TransferOut use the Out account, the other three listed types use the In
    ''' account, and each type gets the same status digit as in AddMaliatToDoc.
    ''' </summary>
    Shared Sub AddAvarezToDoc(ByVal Doc As DocumentCls, ByVal Invoice As InvoiceCls)
        Dim trs As String
        Dim AvarezAccountCode As Integer
        If Invoice.InvoiceAmountAvarez > 0 Then
            ' trs starts as Nothing here; for an unlisted type it stays Nothing, and
            ' AvarezAccountCode stays 0 when the row is built.
            trs = Nothing
            Select Case Invoice.Type
                Case InvoiceCls.InvoiveTypeCST.Sell2 : trs = CStr(1) : AvarezAccountCode = AppVar.AvarezOutAccountCode
                Case InvoiceCls.InvoiveTypeCST.Buy : trs = CStr(0) : AvarezAccountCode = AppVar.AvarezInAccountCode
                Case InvoiceCls.InvoiveTypeCST.FromSell : trs = CStr(0) : AvarezAccountCode = AppVar.AvarezOutAccountCode
                Case InvoiceCls.InvoiveTypeCST.FromBuy : trs = CStr(1) : AvarezAccountCode = AppVar.AvarezInAccountCode
                Case InvoiceCls.InvoiveTypeCST.TransferIn : trs = CStr(0) : AvarezAccountCode = AppVar.AvarezInAccountCode
                Case InvoiceCls.InvoiveTypeCST.TransferOut : trs = CStr(1) : AvarezAccountCode = AppVar.AvarezOutAccountCode
            End Select

            Dim AvarezAccountObj As DocRowCls = New DocRowCls(New AccountCls(AvarezAccountCode, 0, False))
            With AvarezAccountObj

                If Invoice.CurrencyID <> 0 Then
                    .Amount = Invoice.InvoiceAmountAvarez * Invoice.BaseRate / Invoice.CurRateDef
                Else
                    .Amount = Invoice.InvoiceAmountAvarez
                End If

                .AmountStatus = trs
            End With

            Doc.AddRow(AvarezAccountObj)
        End If
    End Sub
#End Region


#Region "Discount"
    ''' <summary>
    ''' Adds one discount row whenever InvoiceTotalDiscountAmount is not 0, so a negative total also
    ''' produces a row, with its status flipped. Sell2 and FromBuy use AmountIn for a positive
    ''' discount, while Buy and FromSell use AmountOut; a negative discount takes the other status.
    ''' Transfer types have no case, leaving trs Nothing and DiscountAccountCode 0.
    ''' </summary>
    Shared Sub AddDiscountToDoc(ByVal Doc As DocumentCls, ByVal Invoice As InvoiceCls)

        Dim trs As String
        Dim DiscountAccountCode As Integer
        If Invoice.InvoiceTotalDiscountAmount <> 0 Then
            trs = Nothing
            Select Case Invoice.Type
                ' For example, a Sell2 invoice with discount 50 gets a SellDiscountAccountCode row
                ' of 50 on AmountIn. With -50 the row is -50 on AmountOut, since the amount keeps
                ' its sign.
                Case InvoiceCls.InvoiveTypeCST.Sell2 : trs = IIf(Invoice.InvoiceTotalDiscountAmount > 0, DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut) : DiscountAccountCode = AppVar.SellDiscountAccountCode
                Case InvoiceCls.InvoiveTypeCST.Buy : trs = IIf(Invoice.InvoiceTotalDiscountAmount > 0, DocRowCls.AmountStatusEnum.AmountOut, DocRowCls.AmountStatusEnum.AmountIn) : DiscountAccountCode = AppVar.BuyDiscountAccountCode
                Case InvoiceCls.InvoiveTypeCST.FromSell : trs = IIf(Invoice.InvoiceTotalDiscountAmount > 0, DocRowCls.AmountStatusEnum.AmountOut, DocRowCls.AmountStatusEnum.AmountIn) : DiscountAccountCode = AppVar.SellDiscountAccountCode
                Case InvoiceCls.InvoiveTypeCST.FromBuy : trs = IIf(Invoice.InvoiceTotalDiscountAmount > 0, DocRowCls.AmountStatusEnum.AmountIn, DocRowCls.AmountStatusEnum.AmountOut) : DiscountAccountCode = AppVar.BuyDiscountAccountCode
            End Select

            Dim DiscountAccountObj As DocRowCls = New DocRowCls(New AccountCls(DiscountAccountCode, 0, False))
            With DiscountAccountObj

                If Invoice.CurrencyID <> 0 Then
                    .Amount = Invoice.InvoiceTotalDiscountAmount * Invoice.BaseRate / Invoice.CurRateDef
                Else
                    .Amount = Invoice.InvoiceTotalDiscountAmount
                End If
                ' trs is a String, so the enum value from IIf is stored as text here and converted
                ' back when assigned to AmountStatus.
                .AmountStatus = trs
            End With

            Doc.AddRow(DiscountAccountObj)
        End If
    End Sub
#End Region

#Region ""
    ''' <summary>
    ''' Reconciles the discount row of a reloaded document; DocInvoiceInterface calls it. Only a
    ''' positive discount is handled; zero or negative leaves the document untouched. Every row on
    ''' the type's discount account gets the status digit and the unconverted
    ''' InvoiceTotalDiscountAmount. If no such row exists, a new one is added, with the amount
    ''' converted when CurrencyID is not 0.
    ''' </summary>
    Shared Sub UpdateDiscountDocRow(ByVal Doc As DocumentCls, ByVal Invoice As InvoiceCls)
        Dim trs As String
        Dim DiscountAccountCode As Integer
        If Invoice.InvoiceTotalDiscountAmount > 0 Then
            trs = Nothing
            Select Case Invoice.Type
                Case InvoiceCls.InvoiveTypeCST.Sell2 : trs = CStr(0) : DiscountAccountCode = AppVar.SellDiscountAccountCode
                Case InvoiceCls.InvoiveTypeCST.Buy : trs = CStr(1) : DiscountAccountCode = AppVar.BuyDiscountAccountCode
                Case InvoiceCls.InvoiveTypeCST.FromSell : trs = CStr(1) : DiscountAccountCode = AppVar.SellDiscountAccountCode
                Case InvoiceCls.InvoiveTypeCST.FromBuy : trs = CStr(0) : DiscountAccountCode = AppVar.BuyDiscountAccountCode
            End Select
            Dim Isfind As Boolean = False
            ' The loop does not stop at the first match, so several rows on the discount account
            ' all receive the same status and amount.
            For Each DR As DocRowCls In Doc.DocRows
                If DR.AccountCode = DiscountAccountCode Then
                    DR.AmountStatus = trs
                    DR.Amount = Invoice.InvoiceTotalDiscountAmount
                    Isfind = True

                End If
            Next
            ' Isfind decides between updating in place and adding a row. For an unlisted type
            ' DiscountAccountCode is 0, so only rows on account 0 would match.
            If Not Isfind Then
                Dim DiscountAccountObj As DocRowCls = New DocRowCls(New AccountCls(DiscountAccountCode, 0, False))
                With DiscountAccountObj

                    If Invoice.CurrencyID <> 0 Then
                        .Amount = Invoice.InvoiceTotalDiscountAmount * Invoice.BaseRate / Invoice.CurRateDef
                    Else
                        .Amount = Invoice.InvoiceTotalDiscountAmount
                    End If
                    .AmountStatus = trs
                End With

                Doc.AddRow(DiscountAccountObj)
            End If

        End If
    End Sub

#End Region


    ''' <summary>
    ''' Single-argument overload that settles against a bank row but always ends in DocumentForm
    ''' rather than saving. For an existing document it trims rows as InvoiceToCash does, using the
    ''' row GetSpecialDocRow returns for 6 in place of the cash row. For a new invoice it builds an
    ''' invoice row and a bank row with the full settlement amount. R is True when D has a positive
    ''' DocCode once the form returns.
    ''' </summary>
    Shared Function InvoiceToBank(ByVal Invoice As InvoiceCls) As Boolean
        Dim R As Boolean
        Try

            'Converting doc to human readable Variable
            Dim DocTyp As DocRowCls.DocRowTypeCst
            Dim changeDoc As Boolean = False

            If Invoice.FK_DocsysCode > 0 Then

                Dim D As New DocumentCls(0, Invoice.FK_DocsysCode)
                D.DocDate = Invoice.InvoiceDate
                D.ProjectID = Invoice.ProjectID
                D.Convert()

                Select Case Invoice.Type
                    Case InvoiceCls.InvoiveTypeCST.Buy
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceBuy
                    Case InvoiceCls.InvoiveTypeCST.FromBuy
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceFromBuy
                    Case InvoiceCls.InvoiveTypeCST.FromSell
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceFromSell
                    Case InvoiceCls.InvoiveTypeCST.Sell2
                        DocTyp = DocRowCls.DocRowTypeCst.InvoiceSell
                    Case InvoiceCls.InvoiveTypeCST.TransferOut, InvoiceCls.InvoiveTypeCST.TransferIn
                        DocTyp = DocRowCls.DocRowTypeCst.Transfer
                End Select

                Dim invDocrow As InvoiceDocRow
                Dim bnkDocrow As DocRowCls
                invDocrow = CType(D.GetSpecialDocRow(DocTyp), InvoiceDocRow)
                invDocrow.Invoice = Invoice
                invDocrow.Comment = Nothing

                ' bnkDocrow is whatever GetSpecialDocRow returns for 6, and it may be Nothing.
                bnkDocrow = D.GetSpecialDocRow(6)

                ' Same shape rules as InvoiceToCash: two rows including the bank row pass without
                ' a prompt, and so do three rows including the bank row when the
                ' GetSpecialDocRow(0) row exists with Amount 0. Any other shape needs Yes to
                ' InvoiceSavedNotBankMsg. The remaining rows on the customer account stay with
                ' Amount cleared, and all others are marked for deletion.
                If D.DocRows.Count <> 2 Or bnkDocrow Is Nothing Then
                    If D.DocRows.Count = 3 And bnkDocrow IsNot Nothing Then

                        Dim TheOtherAccoountObject As DocRowCls = D.GetSpecialDocRow(0)

                        If TheOtherAccoountObject Is Nothing OrElse TheOtherAccoountObject.Amount <> 0 Then
                            If PelvaVel.MyMsg.MyMsgBox(My.Resources.InvoiceSavedNotBankMsg, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then Return False
                        End If
                    Else
                        If PelvaVel.MyMsg.MyMsgBox(My.Resources.InvoiceSavedNotBankMsg, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then Return False
                    End If
                    For Each DRCO As DocRowCls In D.DocRows
                        If Not (Object.ReferenceEquals(DRCO, invDocrow) Or Object.ReferenceEquals(DRCO, bnkDocrow)) Then
                            If DRCO.AccountCode = Invoice.FK_AccountSysCode Then DRCO.Amount = Nothing Else DRCO.MarkForDelete = True
                        End If
                    Next
                End If

                If bnkDocrow IsNot Nothing Then
                    bnkDocrow.Amount = Nothing
                Else
                    ' A missing bank row is created with no account set and takes D.Remain at this
                    ' point, before the customer, discount, Maliat, Avarez and visitor rows are
                    ' added. A found bank row only has its amount cleared.
                    bnkDocrow = New BankDocRow()
                    bnkDocrow.Comment = Nothing
                    bnkDocrow.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                    bnkDocrow.Amount = D.Remain
                    D.AddRow(bnkDocrow)
                End If

                If ProgramSetting.Invoice.AutoPutFactorInBankInvoice And Invoice.FK_AccountSysCode > 0 Then
                    Dim Personacccount1Obj As New DocRowCls(New AccountCls(Invoice.FK_AccountSysCode, 0, False))
                    D.AddRow(Personacccount1Obj)
                End If

                AddDiscountToDoc(D, Invoice)
                AddMaliatToDoc(D, Invoice)
                AddAvarezToDoc(D, Invoice)
                AddVisitorToDoc(D, Invoice)

                DocumentForm.CustomShow(D, False, False, False)
                R = D.DocCode > 0
            Else

                Dim BankDocrowObj As New BankDocRow
                Dim InvoiceDocRowObject As New InvoiceDocRow(Invoice)
                With BankDocrowObj
                    ' Same formula as the other settlement paths: the invoice row plus Maliat and
                    ' Avarez minus the discount, each converted when CurrencyID <> 0.
                    .Amount = InvoiceDocRowObject.Amount + IIf(Invoice.CurrencyID = 0, Invoice.InvoiceAmountMaliat, Invoice.InvoiceAmountMaliat * Invoice.BaseRate / Invoice.CurRateDef) + IIf(Invoice.CurrencyID = 0, Invoice.InvoiceAmountAvarez, Invoice.InvoiceAmountAvarez * Invoice.BaseRate / Invoice.CurRateDef) - IIf(Invoice.CurrencyID = 0, Invoice.InvoiceTotalDiscountAmount, Invoice.InvoiceTotalDiscountAmount * Invoice.BaseRate / Invoice.CurRateDef)
                    .AmountStatus = Tools.NotStatus(InvoiceDocRowObject.AmountStatus)
                End With
                ' The invoice row comes first and the bank row second. Unlike the four-argument
                ' overload, the bank row gets no AccountCode here.
                Dim D As New DocumentCls(New DocRowCls() {InvoiceDocRowObject, BankDocrowObj})
                D.DocDate = Invoice.InvoiceDate
                D.ProjectID = Invoice.ProjectID
                If Invoice.CurNo <> 0 Then ChangeCurrencyDocOfInvoice(D, Invoice)

                If ProgramSetting.Invoice.AutoPutFactorInBankInvoice And Invoice.FK_AccountSysCode > 0 Then
                    Dim Personacccount1Obj As New DocRowCls(New AccountCls(Invoice.FK_AccountSysCode, 0, False))
                    D.AddRow(Personacccount1Obj)
                End If
                AddDiscountToDoc(D, Invoice)
                AddMaliatToDoc(D, Invoice)
                AddAvarezToDoc(D, Invoice)
                AddVisitorToDoc(D, Invoice)

                DocumentForm.CustomShow(D, False, False, False)
                R = D.DocCode > 0
            End If
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function

    ''' <summary>
    ''' Copies the invoice's BaseRate and CurRateDef into the document's rate pair for the currency
    ''' slot CurNo (1, 2 or 3); any other CurNo changes nothing. Callers invoke it only when CurNo
    ''' is not 0. doc is ByRef, but only its properties are set.
    ''' </summary>
    Shared Sub ChangeCurrencyDocOfInvoice(ByRef doc As DocumentCls, ByVal invoice As InvoiceCls)
        Select Case invoice.CurNo
            Case 1
                doc.CurBaseRate1 = invoice.BaseRate
                doc.CurRate1Part2 = invoice.CurRateDef
            Case 2
                doc.CurBaseRate2 = invoice.BaseRate
                doc.CurRate2Part2 = invoice.CurRateDef
            Case 3
                doc.CurBaseRate3 = invoice.BaseRate
                doc.CurRate3Part2 = invoice.CurRateDef
        End Select
    End Sub
    ''' <summary>
    ''' Puts a bank row on BankCode (0 gives an unselected bank) against a Person row from
    ''' CreateDocRow set to AmountOut, opened in DocumentForm. The bank row's status is left as
    ''' BankDocRow's constructor sets it.
    ''' </summary>
    Shared Function PersonHavalehToBank(ByVal BankCode As Integer, ByVal ActivePerson As Integer, ByVal NonShowModal As Boolean) As Boolean

        Dim R As Boolean
        Try

            Dim bnk As BankAccount
            If BankCode = Nothing Then
                bnk = New BankAccount
            Else
                bnk = New BankAccount(BankCode)
            End If
            Dim accObj As New BankDocRow(bnk)

            Dim accObj2 As DocRowCls = CreateDocRow(ActivePerson, DocRowCls.AmountStatusEnum.AmountOut, AccountCls.CSTAcountCode0.Person)

            Dim doc As DocumentCls = New DocumentCls(New DocRowCls() {accObj, accObj2})
            R = DocumentForm.CustomShow(doc, False, NonShowModal, False)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R

    End Function
    ''' <summary>
    ''' The mirror of PersonHavalehToBank: the bank row is set to AmountOut and the person row to
    ''' AmountIn.
    ''' </summary>
    Shared Function BaskHavalehToPerson(ByVal BankCode As Integer, ByVal ActivePerson As Integer, ByVal NonShowModal As Boolean) As Boolean

        Dim R As Boolean
        Try

            Dim bnk As BankAccount
            If BankCode = Nothing Then
                bnk = New BankAccount
            Else
                bnk = New BankAccount(BankCode)
            End If
            Dim accObj As New BankDocRow(bnk)
            accObj.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut

            Dim accObj2 As DocRowCls = CreateDocRow(ActivePerson, DocRowCls.AmountStatusEnum.AmountIn, AccountCls.CSTAcountCode0.Person)

            Dim doc As DocumentCls = New DocumentCls(New DocRowCls() {accObj, accObj2})
            R = DocumentForm.CustomShow(doc, False, NonShowModal, False)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R

    End Function
    ''' <summary>
    ''' Puts a Cost row on AmountIn from CreateDocRow against a bank row on AmountOut, opened in
    ''' DocumentForm.
    ''' </summary>
    Shared Function CostToBank(ByVal BankCode As Integer, ByVal CostCode As Integer, ByVal NonShowModal As Boolean) As Boolean

        Dim R As Boolean
        Try

            Dim bnk As BankAccount
            If BankCode = Nothing Then
                bnk = New BankAccount
            Else
                bnk = New BankAccount(BankCode)
            End If

            Dim accObj As DocRowCls = CreateDocRow(CostCode, DocRowCls.AmountStatusEnum.AmountIn, AccountCls.CSTAcountCode0.Cost)

            Dim accObj2 As New BankDocRow(bnk)
            accObj2.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut

            Dim doc As DocumentCls = New DocumentCls(New DocRowCls() {accObj, accObj2})
            R = DocumentForm.CustomShow(doc, False, NonShowModal, False)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R

    End Function

    ''' <summary>
    ''' Opens a document collecting the given Ghest rows for a person. Each positive code is loaded,
    ''' and codes of 0 or less are skipped. A loaded entry is added as a GhestInOutDocRow only while
    ''' its LinkedTo is 0, and the added amounts are summed into a single person row on AmountIn. If
    ''' no entry qualifies, an empty GhestInOutDocRow is added, so the document never holds only the
    ''' person row.
    ''' </summary>
    Shared Function GhestInOutToPerson(ByVal AccountCode As Integer, ByVal NonShowModal As Boolean, ByVal ParamArray Ghestcode() As Integer) As Boolean

        Dim R As Boolean
        Try
            Dim doc As New DocumentCls

            Dim TotleAmmount As Decimal = 0
            ' With ParamArray, a call with no codes gives an empty array whose GetUpperBound(0) is
            ' -1, so the loop does not run.
            For Index As Integer = 0 To Ghestcode.GetUpperBound(0)

                Dim GII As GhestInDocRow = Nothing

                If Ghestcode(Index) > 0 Then
                    GII = New GhestInDocRow(Ghestcode(Index))
                    ' ProjectID comes from the document of the first code only, and only when that
                    ' first code is positive. It is copied even if that entry is then skipped as
                    ' linked.
                    If Index = 0 Then
                        Dim doc1 As New DocumentCls(GII.DocCode, 0)
                        doc.ProjectID = doc1.ProjectID
                    End If
                    ' For example, codes {12, 0, 15}, where 15 already has LinkedTo set, add only
                    ' 12's row, and TotleAmmount equals that row's Amount.
                    If GII.LinkedTo = 0 Then
                        Dim GIOD As New GhestInOutDocRow(GII)
                        TotleAmmount += GIOD.Amount
                        doc.AddRow(GIOD)
                    End If
                End If
            Next

            If doc.DocRows.Count = 0 Then
                Dim GIOB As New GhestInOutDocRow
                doc.AddRow(GIOB)
            End If

            ' The person row starts on a blank PersonAccount and is replaced by the loaded account
            ' when AccountCode is positive.
            Dim PersonaccountObj As DocRowCls = New DocRowCls(New PersonAccount)
            If AccountCode > 0 Then PersonaccountObj = New DocRowCls(New AccountCls(AccountCode, 0, False))
            With PersonaccountObj
                .Amount = TotleAmmount
                .AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
            End With

            doc.AddRow(PersonaccountObj)
            R = DocumentForm.CustomShow(doc, False, NonShowModal, False)

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function

    ''' <summary>
    ''' Asks once for a pass date and writes it, through the STPCheckInUpdatePassDate stored
    ''' procedure, to each given check whose LinkedTo is not 0. Checks with LinkedTo 0 and codes of
    ''' 0 or less are skipped silently, and the success message appears even when none were updated.
    ''' Any error stops the loop at that check, is shown, and returns False; earlier updates are not
    ''' undone by this code.
    ''' </summary>
    Shared Function CheckInUpdatePassDate(ByVal ParamArray Checkcode() As Integer) As Boolean

        Dim R As Boolean

        Try
            Dim Passdate As String, PassMiladidate As Date = AppVar.TodayMiladiDate

            Passdate = PelvaVel.MyInput.MyInputDateBox(My.Resources.CheckInPassDate, PassMiladidate, "0")
            ' The method treats "0", the value given as the date box's third argument, as cancel,
            ' and ends with False before any update.
            If Passdate = "0" Then Return False
            For Index As Integer = 0 To Checkcode.GetUpperBound(0)
                Dim CheckInDocRowObj As CheckInDocRow = Nothing
                If Checkcode(Index) > 0 Then
                    CheckInDocRowObj = New CheckInDocRow(Checkcode(Index))
                    If CheckInDocRowObj.LinkedTo <> 0 Then
                        ' A new command is built for each check and disposed in Finally even when
                        ' Execute throws. Parameters are passed as name/value pairs: the check's
                        ' DetailCode, the text date, and PassMiladidate.
                        Dim CMD As New PelvaVel.MySqlServer.CustomCommand("[STPCheckInUpdatePassDate]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
                        Try
                            CMD.Parameters("DocDetailCode", CheckInDocRowObj.DetailCode, "PassDate", Passdate, "PassMiladiDate", PassMiladidate)
                            CMD.Execute(True)
                        Finally
                            CMD.Dispose()
                        End Try
                    End If

                End If
            Next
            PelvaVel.MyMsg.MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            R = True
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function
    ''' <summary>
    ''' Opens a document passing received checks on to a person. Each positive code is loaded and
    ''' added as a CheckInOutDocRow only when LinkedTo and BankAccountCode are both 0. Their amounts
    ''' are summed onto one person row on AmountIn, and ProjectID comes from the first code's
    ''' document. The last CustomShow argument is True here, as in the other check-in transfer
    ''' methods.
    ''' </summary>
    Shared Function CheckInOutToPerson(ByVal AccountCode As Integer, ByVal NonShowModal As Boolean, ByVal ParamArray Checkcode() As Integer) As Boolean

        Dim R As Boolean
        Try
            Dim doc As New DocumentCls

            Dim TotleAmmount As Decimal = 0
            For Index As Integer = 0 To Checkcode.GetUpperBound(0)
                Dim CII As CheckInDocRow = Nothing
                If Checkcode(Index) > 0 Then
                    CII = New CheckInDocRow(Checkcode(Index))
                    If Index = 0 Then
                        Dim doc1 As New DocumentCls(CII.DocCode, 0)
                        doc.ProjectID = doc1.ProjectID
                    End If
                    If CII.LinkedTo = 0 And CII.BankAccountCode = 0 Then
                        ' The False argument is what separates this row from the one
                        ' CheckInOutToBank builds with True.
                        Dim CIOD As New CheckInOutDocRow(CII, False)
                        TotleAmmount += CIOD.Amount
                        doc.AddRow(CIOD)
                    End If
                End If
            Next

            If doc.DocRows.Count = 0 Then
                Dim CIOB As New CheckInOutDocRow
                doc.AddRow(CIOB)
            End If

            Dim PersonaccountObj As DocRowCls = New DocRowCls(New PersonAccount)
            If AccountCode > 0 Then PersonaccountObj = New DocRowCls(New AccountCls(AccountCode, 0, False))
            With PersonaccountObj
                .Amount = TotleAmmount
                .AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
            End With

            doc.AddRow(PersonaccountObj)
            R = DocumentForm.CustomShow(doc, False, NonShowModal, True)

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function
    ''' <summary>
    ''' Handles one received check, optionally as a rejection. With Reject the user gives a reject
    ''' date; "0" cancels with False, and any other value flags the check IsReject. The check is
    ''' added only when LinkedTo and BankAccountCode are both 0. The person row uses the check's
    ''' Belongto account whenever the check was loaded, even if its row was not added. The form's
    ''' result is returned directly; on an exception R stays False.
    ''' </summary>
    Shared Function CheckInOutToOwnerNotPass(ByVal NonShowModal As Boolean, ByVal Checkcode As Integer, ByVal Reject As Boolean) As Boolean

        Dim R As Boolean
        Try
            Dim doc As New DocumentCls

            Dim TotleAmmount As Decimal = 0
            Dim CII As CheckInDocRow = Nothing
            If Checkcode > 0 Then
                CII = New CheckInDocRow(Checkcode)
                If Reject Then
                    CII.RejectDate = PelvaVel.MyInput.MyInputDateBox(My.Resources.CheckInRejectDate, AppVar.TodayMiladiDate, "0")
                    ' Option Compare Text applies to this string comparison; "0" is the value the
                    ' date box was given as its third argument.
                    If CII.RejectDate = "0" Then
                        Return False
                    Else

                        CII.IsReject = True
                    End If
                End If
                If CII.LinkedTo = 0 And CII.BankAccountCode = 0 Then
                    Dim CIOD As New CheckInOutDocRow(CII, False)
                    ' The reject flag and date are set on the new row explicitly, besides being
                    ' set on the loaded check it was built from.
                    CIOD.IsReject = Reject
                    CIOD.RejectDate = CII.RejectDate
                    TotleAmmount += CIOD.Amount
                    doc.AddRow(CIOD)
                End If
            End If

            If doc.DocRows.Count = 0 Then
                Dim CIOB As New CheckInOutDocRow
                doc.AddRow(CIOB)
            End If

            Dim PersonaccountObj As DocRowCls = New DocRowCls(New PersonAccount)
            If CII IsNot Nothing Then PersonaccountObj = New DocRowCls(New PersonAccount(CII.Belongto, 0L, False))
            With PersonaccountObj
                .Amount = TotleAmmount
                .AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
            End With

            doc.AddRow(PersonaccountObj)
            If CII IsNot Nothing Then
                Dim da As New DocumentCls(CII.DocCode, 0)
                doc.ProjectID = da.ProjectID
            End If

            Dim Res As Boolean = DocumentForm.CustomShow(doc, False, NonShowModal, True)
            Return Res
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function
    ''' <summary>
    ''' After two confirmations, saves a document that returns a check that was passed on. It holds
    ''' a CheckInOutBackDocRow for the check, with forward links cleared and return links set,
    ''' against the account stored as SeccondAccount on the row the check is linked to. It shows
    ''' DocIsSaved and returns whether a DocCode was assigned. SQL errors become
    ''' ErrorMsgDuringUpdateTable, other exceptions are rethrown, and either kind reaches the
    ''' caller.
    ''' </summary>
    Shared Function CheckInOutFromPerson(ByVal Checkcode As Integer) As Boolean
        Dim R As Boolean
        Try
            Dim CheckInDocRowObj As New CheckInDocRow(Checkcode)
            ' Return Nothing in a Boolean function returns False, so declining either prompt ends
            ' the method with False.
            If PelvaVel.MyMsg.MyMsgBox(String.Format(My.Resources.CheckInOutBackMsg, CheckInDocRowObj), MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then Return Nothing
            If PelvaVel.MyMsg.MyMsgBox(String.Format(My.Resources.CheckInOutBackErr), MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, "", Nothing, "") <> MsgBoxResult.Yes Then Return Nothing
            ' An AccountCode of 0 on the check stops the return with CheckMustPutInBankBeforMSG
            ' before any row is built.
            If CheckInDocRowObj.AccountCode = 0 Then
                Throw New PelvaVel.MyObjects.CustomException(My.Resources.CheckMustPutInBankBeforMSG)
            End If

            ' LinkedTo is the detail code of the row the check moved to. That row is loaded to
            ' find the counter account, and its code is also stored as LinkRtnFrom.
            Dim lngCheckInOutlngcode As Integer = CheckInDocRowObj.LinkedTo
            Dim LinkedToData As New DocRowCls(lngCheckInOutlngcode)

            Dim CheckInOutBackDocRowObj As CheckInOutBackDocRow = New CheckInOutBackDocRow(CheckInDocRowObj)
            CheckInOutBackDocRowObj.LinkedTo = Nothing
            CheckInOutBackDocRowObj.LinkFrom = Nothing
            CheckInOutBackDocRowObj.LinkRtnFrom = lngCheckInOutlngcode
            ' LinkRtnFrom and LinkRtnMain are fields DeleteDoc checks, so once this document is
            ' saved, DeleteDoc refuses it whenever either value is non-zero.
            CheckInOutBackDocRowObj.LinkRtnMain = CheckInDocRowObj.DetailCode

            Dim PersonaccountObj As New DocRowCls(New PersonAccount)
            ' The PersonAccount row from the line above is replaced straight away. The counter row
            ' uses the SeccondAccount of the linked row, with the back row's Amount and the
            ' opposite status via Tools.NotStatus.
            PersonaccountObj = New DocRowCls(New AccountCls(LinkedToData.SeccondAccount, 0, False))
            With PersonaccountObj
                .Amount = CheckInOutBackDocRowObj.Amount
                .AmountStatus = Tools.NotStatus(CheckInOutBackDocRowObj.AmountStatus)
            End With

            Dim doc1 As New DocumentCls(CheckInDocRowObj.DocCode, 0)
            Dim doc2 As DocumentCls = New DocumentCls(New DocRowCls() {CheckInOutBackDocRowObj, PersonaccountObj})
            doc2.ProjectID = doc1.ProjectID
            doc2.Save(True)
            PelvaVel.MyMsg.MyMsgBox(My.Resources.DocIsSaved, MsgBoxStyle.Information, "", Nothing, "")
            ' DocCode <> Nothing compares the code against its type's default value.
            Return doc2.DocCode <> Nothing
        Catch ex As SqlClient.SqlException
            Throw New PelvaVel.MyObjects.CustomException(My.Resources.ErrorMsgDuringUpdateTable)
        Catch ex As Exception
            Throw ex
        End Try
        Return R
    End Function

    ''' <summary>
    ''' Works like CheckInOutToPerson, with AppVar.CashAccoutCode as the counter row. The declared
    ''' result is Integer, so CInt converts the form's Boolean: True becomes -1 and False 0. On an
    ''' exception R stays 0.
    ''' </summary>
    Shared Function CheckInOutToCash(ByVal NonShowModal As Boolean, ByVal ParamArray Checkcode() As Integer) As Integer

        Dim R As Integer
        Try
            Dim doc As New DocumentCls

            Dim TotleAmmount As Decimal = 0
            For Index As Integer = 0 To Checkcode.GetUpperBound(0)
                Dim CII As CheckInDocRow = Nothing
                If Checkcode(Index) > 0 Then
                    CII = New CheckInDocRow(Checkcode(Index))
                    If Index = 0 Then
                        Dim doc1 As New DocumentCls(CII.DocCode, 0)
                        doc.ProjectID = doc1.ProjectID
                    End If
                    If CII.LinkedTo = 0 And CII.BankAccountCode = 0 Then
                        Dim CIOD As New CheckInOutDocRow(CII, False)
                        TotleAmmount += CIOD.Amount
                        doc.AddRow(CIOD)
                    End If
                End If
            Next

            If doc.DocRows.Count = 0 Then
                Dim CIOB As New CheckInOutDocRow
                doc.AddRow(CIOB)
            End If

            Dim PersonaccountObj As New DocRowCls(New PersonAccount)
            PersonaccountObj = New DocRowCls(New AccountCls(AppVar.CashAccoutCode, 0, False))
            With PersonaccountObj
                .Amount = TotleAmmount
                .AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
            End With

            doc.AddRow(PersonaccountObj)
            Return CInt(DocumentForm.CustomShow(doc, False, NonShowModal, True))
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R

    End Function
    ''' <summary>
    ''' Creates a locked document moving the check's amount from AppVar.CheckInAccoutCode
    ''' (AmountOut) to AppVar.CheckIn_InBankAccoutCode (AmountIn). The document is dated BehesabDate
    ''' and carries the source document's ProjectID. If the check already has a positive
    ''' BehesabDocCode, that code is returned and nothing is saved.
    ''' </summary>
    Shared Function CheckInBehesabDoc(ByVal Checkcode As Integer, ByVal BehesabDate As String, ByVal BankCode As Integer) As Integer

        Try
            Dim CII As New CheckInDocRow(Checkcode)
            Dim doc As New DocumentCls(CII.DocCode, 0)

            If CII.BehesabDocCode > 0 Then
                Return CII.BehesabDocCode
            End If
            ' Both rows share one comment built from the check's serial number, the check date and
            ' the title of the BankCode account.
            Dim comment As String = String.Format(My.Resources.BehesabCheckComment, CII.SerialNo, CII.CheckDate, New AccountCls(BankCode, 0, False).Title)
            Dim CheckInAccoutObj As DocRowCls = New DocRowCls(New AccountCls(AppVar.CheckInAccoutCode, 0, False))
            With CheckInAccoutObj
                .Amount = CII.Amount
                .AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                .Comment = comment
            End With

            Dim CheckIn_InBankAccoutObj As DocRowCls = New DocRowCls(New AccountCls(AppVar.CheckIn_InBankAccoutCode, 0, False))
            With CheckIn_InBankAccoutObj
                .Amount = CII.Amount
                .AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                .Comment = comment
            End With

            Dim doc1 As New DocumentCls(New DocRowCls() {CheckIn_InBankAccoutObj, CheckInAccoutObj})
            doc1.DocDate = BehesabDate
            doc1.ProjectID = doc.ProjectID
            ' Lock = True makes EditDoc refuse this document with e50204.
            doc1.Lock = True
            doc1.Save(True)
            Return doc1.DocCode

        Catch ex As SqlClient.SqlException
            Throw New PelvaVel.MyObjects.CustomException(My.Resources.ErrorMsgDuringUpdateTable)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Creates the reverse locked document: CheckInAccoutCode goes back to AmountIn and
    ''' CheckIn_InBankAccoutCode to AmountOut for the check's amount. It runs only when the check's
    ''' BehesabDocCode is 0 and returns 0 otherwise. The comment names the check's own
    ''' BankAccountCode, and no DocDate is set here.
    ''' </summary>
    Shared Function CheckInBackFromBehesabDoc(ByVal Checkcode As Integer) As Integer

        Try
            Dim CII As New CheckInDocRow(Checkcode)
            If CII.BehesabDocCode <> 0 Then Return 0

            Dim doc As New DocumentCls(CII.DocCode, 0)

            Dim comment As String = String.Format(My.Resources.BackFromBankBehesabCheckComment, CII.SerialNo, CII.CheckDate, New AccountCls(CII.BankAccountCode, 0, False).Title)
            Dim CheckInAccoutObj As DocRowCls = New DocRowCls(New AccountCls(AppVar.CheckInAccoutCode, 0, False))
            With CheckInAccoutObj
                .Amount = CII.Amount
                .AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                .Comment = comment
            End With

            Dim CheckIn_InBankAccoutObj As DocRowCls = New DocRowCls(New AccountCls(AppVar.CheckIn_InBankAccoutCode, 0, False))
            With CheckIn_InBankAccoutObj
                .Amount = CII.Amount
                .AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                .Comment = comment
            End With

            Dim doc1 As New DocumentCls(New DocRowCls() {CheckInAccoutObj, CheckIn_InBankAccoutObj})
            doc1.ProjectID = doc.ProjectID
            doc1.Lock = True
            doc1.Save(True)
            Return doc1.DocCode

        Catch ex As SqlClient.SqlException
            Throw New PelvaVel.MyObjects.CustomException(My.Resources.ErrorMsgDuringUpdateTable)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Like GhestInOutToPerson, but the counter row is AppVar.CashAccoutCode and the result is the
    ''' form's Boolean converted by CInt (True becomes -1). ProjectID is taken from the first code
    ''' only when that first entry was actually added.
    ''' </summary>
    Shared Function GhestInOutToCash(ByVal NonShowModal As Boolean, ByVal ParamArray Ghestcode() As Integer) As Integer

        Dim R As Integer
        Try
            Dim doc As New DocumentCls

            Dim TotleAmmount As Decimal = 0
            For Index As Integer = 0 To Ghestcode.GetUpperBound(0)

                Dim GII As GhestInDocRow = Nothing
                If Ghestcode(Index) > 0 Then
                    GII = New GhestInDocRow(Ghestcode(Index))
                    If GII.LinkedTo = 0 Then
                        Dim GIOD As New GhestInOutDocRow(GII)
                        TotleAmmount += GIOD.Amount
                        doc.AddRow(GIOD)
                        If Index = 0 Then
                            Dim doc1 As New DocumentCls(GII.DocCode, 0)
                            doc.ProjectID = doc1.ProjectID
                        End If

                    End If
                End If
            Next

            If doc.DocRows.Count = 0 Then
                Dim GIOB As New GhestInOutDocRow
                doc.AddRow(GIOB)
            End If

            Dim PersonaccountObj As New DocRowCls(New PersonAccount)
            PersonaccountObj = New DocRowCls(New AccountCls(AppVar.CashAccoutCode, 0, False))
            With PersonaccountObj
                .Amount = TotleAmmount
                .AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
            End With

            doc.AddRow(PersonaccountObj)
            Return CInt(DocumentForm.CustomShow(doc, False, NonShowModal, True))
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function
    ''' <summary>
    ''' Collects the unlinked Ghest rows as the other Ghest methods do, but adds no counter row and
    ''' sets no ProjectID. It opens DocPassGhestIn with False for both of CustomShow's flags and
    ''' returns the result through CInt.
    ''' </summary>
    Shared Function GhestInOutPro(ByVal NonShowModal As Boolean, ByVal ParamArray Ghestcode() As Integer) As Integer

        Dim R As Integer
        Try
            Dim doc As New DocumentCls

            Dim TotleAmmount As Decimal = 0
            For Index As Integer = 0 To Ghestcode.GetUpperBound(0)
                Dim GII As GhestInDocRow = Nothing
                If Ghestcode(Index) > 0 Then
                    GII = New GhestInDocRow(Ghestcode(Index))
                    If GII.LinkedTo = 0 Then
                        Dim GIOD As New GhestInOutDocRow(GII)
                        TotleAmmount += GIOD.Amount
                        doc.AddRow(GIOD)
                    End If
                End If
            Next

            If doc.DocRows.Count = 0 Then
                Dim GIOB As New GhestInOutDocRow
                doc.AddRow(GIOB)
            End If
            Return CInt(DocPassGhestIn.CustomShow(doc, False, False))
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function

#Region "CheckInOutToBank"
    ''' <summary>
    ''' Saves at once a document depositing a received check: the CheckInOutDocRow built with True,
    ''' and a BankDocRow on the check's BankAccountCode. The bank row has the same Amount, the
    ''' opposite status and the check serial as Number. The method returns the new DocCode. An
    ''' AccountCode of 0 is refused with CheckMustPutInBankBeforMSG, and SQL error 50202 becomes
    ''' CheckHasBeenUsedBefor; other exceptions are rethrown.
    ''' </summary>
    Shared Function CheckInOutToBank(ByVal CheckCode As Integer) As Integer

        Try
            Dim CheckInDocRowObject As New CheckInDocRow(CheckCode)
            If CheckInDocRowObject.AccountCode = 0 Then
                Throw New PelvaVel.MyObjects.CustomException(My.Resources.CheckMustPutInBankBeforMSG)
            End If

            Dim CheckInOutDocRowObject As New CheckInOutDocRow(CheckInDocRowObject, True)

            Dim BankDocRowObject As New BankDocRow(New BankAccount(CheckInDocRowObject.BankAccountCode))

            ' The check's source document is loaded only for its ProjectID.
            Dim doc1 As New DocumentCls(CheckInDocRowObject.DocCode, 0)

            With BankDocRowObject
                .Amount = CheckInOutDocRowObject.Amount()
                .AmountStatus = Tools.NotStatus(CheckInOutDocRowObject.AmountStatus)
                .Number = CheckInOutDocRowObject.CheckIn.SerialNo
            End With

            Dim doc2 As DocumentCls = New DocumentCls(New DocRowCls() {CheckInOutDocRowObject, BankDocRowObject})
            doc2.ProjectID = doc1.ProjectID
            doc2.Save(True)

            Return doc2.DocCode
        Catch ex As SqlClient.SqlException
            If ex.Number = 50202 Then
                Throw New PelvaVel.MyObjects.CustomException(My.Resources.CheckHasBeenUsedBefor)
            Else
                Throw ex
            End If
        Catch ex As Exception
            Throw ex
        End Try

    End Function
#End Region


    ''' <summary>
    ''' Posts a warehouse counting result against one of two fixed accounts. A negative Amount goes
    ''' to GoodsDecreaseCostAccountCode151 as AmountIn of the absolute value; zero or positive goes
    ''' to MoreStocksIncomeAccountCode117 as AmountOut. An existing document (DocSysCodeIn or
    ''' DocSysCodeOut set) is edited and saved only when Remain is 0. Otherwise a new two-row
    ''' document is saved and R reports a positive DocCode. Errors are shown and give False.
    ''' </summary>
    Shared Function WarehouseCountingDoc(ByVal WarehouseCounting As WarehouseCountingCls, Optional ByVal ShowDoc As Boolean = False) As Boolean
        Dim R As Boolean
        Try
            If WarehouseCounting.DocSysCodeIn > 0 Or WarehouseCounting.DocSysCodeOut > 0 Then
                ' DocSysCodeIn wins when both codes are set; the chosen value is used as a detail
                ' code to load the document.
                Dim FCode As Integer = IIf(WarehouseCounting.DocSysCodeIn > 0, WarehouseCounting.DocSysCodeIn, WarehouseCounting.DocSysCodeOut)

                Dim D As New DocumentCls(0, FCode)

                D.Convert()

                Dim WarehouseCountingRowObj As WarehouseCountingDocRow = CType(D.GetSpecialDocRow(DocRowCls.DocRowTypeCst.WarehouseCounting), WarehouseCountingDocRow)
                WarehouseCountingRowObj.Instance = WarehouseCounting

                D.DocDate = WarehouseCounting.ShamsiDate
                ' The row at DocRows.Item(2) is taken as the counter row, and its account, Moein
                ' account, amount and status are all overwritten.
                Dim theOtherDocrow As DocRowCls = D.DocRows.Item(2)

                ' For example, Amount -250 sets AmountIn 250 on the 151 account and Amount 400
                ' sets AmountOut 400 on the 117 account. Amount 0 takes the second branch, with
                ' AmountOut 0.
                If WarehouseCounting.Amount < 0 Then
                    theOtherDocrow.AccountCode = AppVar.GoodsDecreaseCostAccountCode151
                    theOtherDocrow.MoeinAccountCode = AppVar.GoodsDecreaseCostMoeinCode151
                    theOtherDocrow.AmountIn = WarehouseCounting.Amount * -1
                    theOtherDocrow.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                Else
                    theOtherDocrow.AccountCode = AppVar.MoreStocksIncomeAccountCode117
                    theOtherDocrow.MoeinAccountCode = AppVar.MoreStocksIncomeMoeinCode117
                    theOtherDocrow.AmountOut = WarehouseCounting.Amount
                    theOtherDocrow.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                End If

                ' An unbalanced result raises DocRemainNotZeroException, which the Catch shows, so
                ' R stays False and nothing is saved.
                If D.Remain = 0 Then
                    D.Save(True)
                    R = True
                Else
                    Throw New PelvaVel.MyObjects.CustomException(My.Resources.DocRemainNotZeroException)
                End If

            Else
                Dim D As New DocumentCls
                Dim WarehouseCountingDocrowObj As New WarehouseCountingDocRow(WarehouseCounting)
                Dim OtherTypeDocRow As DocRowCls
                If WarehouseCounting.Amount < 0 Then
                    ' The new counter row sets only the account; unlike the edit branch, it does
                    ' not assign MoeinAccountCode.
                    OtherTypeDocRow = New DocRowCls(New AccountCls(AppVar.GoodsDecreaseCostAccountCode151, 0, False))
                    OtherTypeDocRow.AmountIn = WarehouseCounting.Amount * -1
                    OtherTypeDocRow.AmountStatus = DocRowCls.AmountStatusEnum.AmountIn
                Else
                    OtherTypeDocRow = New DocRowCls(New AccountCls(AppVar.MoreStocksIncomeAccountCode117, 0, False))
                    OtherTypeDocRow.AmountOut = WarehouseCounting.Amount
                    OtherTypeDocRow.AmountStatus = DocRowCls.AmountStatusEnum.AmountOut
                End If

                D.DocDate = WarehouseCounting.ShamsiDate
                ' The counting row is added before the counter row, and no ProjectID is set in
                ' this branch.
                D.AddRow(WarehouseCountingDocrowObj, OtherTypeDocRow)

                D.Save(True)
                R = D.DocCode > 0

            End If

        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
        Return R
    End Function

    ''' <summary>
    ''' Loads a stored document by DocCode and DetailCode and opens it for editing. Locked documents
    ''' are refused with e50204 before Convert runs; the overload repeats the lock check for callers
    ''' that already hold a DocumentCls. Exceptions are shown, and the function returns its default
    ''' False.
    ''' </summary>
    Shared Function EditDoc(ByVal DocCode As Integer, Optional ByVal DetailCode As Integer = 0, Optional ByVal NonShowModal As Boolean = False) As Boolean
        Try
            Dim doc As New DocumentCls(DocCode, DetailCode)

            If doc.Lock Then
                PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.e50204, Nothing, "")
                Return False
            End If

            doc.Convert()
            Return EditDoc(doc, NonShowModal)
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Function
    ''' <summary>
    ''' Loads and converts a document, then shows it read-only through the other ViewDoc overload,
    ''' which calls Convert again on the same object.
    ''' </summary>
    Shared Sub ViewDoc(ByVal DocCode As Integer, ByVal DetailCode As Integer, ByVal NonShowModal As Boolean)
        Try
            Dim doc As New DocumentCls(DocCode, DetailCode)

            doc.Convert()
            ViewDoc(doc, NonShowModal)
            Return
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    ''' <summary>
    ''' Read-only display: True is passed as the second argument to whichever form is chosen. With
    ''' simple forms preferred, each simple form's CheckDoc is tried in order and the first that
    ''' accepts the document wins; DocumentForm takes any document none of them accept. There is no
    ''' lock check here, so locked documents are still shown.
    ''' </summary>
    Shared Sub ViewDoc(ByVal Doc As DocumentCls, ByVal NonShowModal As Boolean)
        Try
            Doc.Convert()
            If ProgramSetting.Doc.ComplexDocPrefered Then
                DocumentForm.CustomShow(Doc, True, False, False)
            Else
                If DocSimpleCheckinForm.CheckDoc(Doc) Then
                    DocSimpleCheckinForm.CustomShow(Doc, True, NonShowModal)
                ElseIf DocSimpleCheckOUTForm.CheckDoc(Doc) Then
                    DocSimpleCheckOUTForm.CustomShow(Doc, True, NonShowModal)
                ElseIf DocSimpleCashPersonForm.CheckDoc(Doc) Then
                    DocSimpleCashPersonForm.CustomShow(Doc, True, NonShowModal)
                ElseIf DocSimpleCashCostForm.CheckDoc(Doc) Then
                    DocSimpleCashCostForm.CustomShow(Doc, True, NonShowModal)
                ElseIf DocSimpleCashBankForm.CheckDoc(Doc) Then
                    DocSimpleCashBankForm.CustomShow(Doc, True, NonShowModal)
                ElseIf DocSimpleGhestinForm.CheckDoc(Doc) Then
                    DocSimpleGhestinForm.CustomShow(Doc, True, NonShowModal)
                ElseIf DocSimpleInvoiceOutForm.CheckDoc(Doc) Then
                    DocSimpleInvoiceOutForm.CustomShow(Doc, True, NonShowModal)
                ElseIf DocSimplePersonGroupForm.CheckDoc(Doc) Then
                    DocSimplePersonGroupForm.CustomShow(Doc, True, NonShowModal)
                Else
                    DocumentForm.CustomShow(Doc, True, NonShowModal, False)
                End If
            End If
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
    ''' <summary>
    ''' Editing counterpart of ViewDoc(Doc, ...): it refuses locked documents, passes False as the
    ''' second argument, and returns the form's result. Its test order differs from ViewDoc, trying
    ''' CashCost before CashPerson, so a document both accept would open in a different simple form
    ''' when edited than when viewed. Unlike the DocCode overload, it does not call Convert.
    ''' </summary>
    Shared Function EditDoc(ByVal Doc As DocumentCls, ByVal NonShowModal As Boolean) As Boolean
        Try

            If Doc.Lock Then
                PelvaVel.MyMsg.MyErrorMsgBox(My.Resources.e50204, Nothing, "")
                Return False
            End If

            If ProgramSetting.Doc.ComplexDocPrefered Then
                Return DocumentForm.CustomShow(Doc, False, NonShowModal, False)
            Else
                If DocSimpleCheckinForm.CheckDoc(Doc) Then
                    Return DocSimpleCheckinForm.CustomShow(Doc, False, NonShowModal)
                ElseIf DocSimpleCheckOUTForm.CheckDoc(Doc) Then
                    Return DocSimpleCheckOUTForm.CustomShow(Doc, False, NonShowModal)
                ElseIf DocSimpleCashCostForm.CheckDoc(Doc) Then
                    Return DocSimpleCashCostForm.CustomShow(Doc, False, NonShowModal)
                ElseIf DocSimpleCashPersonForm.CheckDoc(Doc) Then
                    Return DocSimpleCashPersonForm.CustomShow(Doc, False, NonShowModal)
                ElseIf DocSimpleCashBankForm.CheckDoc(Doc) Then
                    Return DocSimpleCashBankForm.CustomShow(Doc, False, NonShowModal)
                ElseIf DocSimpleGhestinForm.CheckDoc(Doc) Then
                    Return DocSimpleGhestinForm.CustomShow(Doc, False, NonShowModal)
                ElseIf DocSimpleInvoiceOutForm.CheckDoc(Doc) Then
                    Return DocSimpleInvoiceOutForm.CustomShow(Doc, False, NonShowModal)
                ElseIf DocSimplePersonGroupForm.CheckDoc(Doc) Then
                    Return DocSimplePersonGroupForm.CustomShow(Doc, False, NonShowModal)
                Else
                    Return DocumentForm.CustomShow(Doc, False, NonShowModal, False)
                End If
            End If
        Catch ex As Exception
            ' Errors are shown, and the function falls through to its default False.
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Function
End Class
