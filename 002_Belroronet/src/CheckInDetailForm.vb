''' <summary>
''' The list of received cheques: a view of the grid infos "CheckInList" (its first view when none is given),
''' shown in the program's list form RooznamehListForm with the document menus of its rows.
''' </summary>
Public Class CheckInDetailForm
    Private List As RooznamehListForm

    Public Shared Sub CustomShow(Optional ByVal GIM As GridInfosManager.GridInfosCLS = Nothing)
        If GIM Is Nothing Then GIM = (New GridInfosManager("CheckInList", Nothing)).DefaultGridInfo
        RooznamehListForm.CustomShow(GIM)
        For Each F In My.Application.OpenForms.OfType(Of RooznamehListForm)().Where(Function(x) x.GridLayoutManagerCTRL1.GridInfoObject.Id = GIM.Id)
            JoinMenus(F)
        Next
    End Sub

    ''' <summary>
    ''' The cheque menus (put in a bank, cleared, taken back from the bank) on the list's menu bar,
    ''' once a list, acting on the selected rows as CheckOutDocMenus does for issued cheques.
    ''' </summary>
    Private Shared Sub JoinMenus(ByVal F As RooznamehListForm)
        If F.MainGrid.Tag IsNot Nothing Then Exit Sub
        Dim C As New CheckInDetailForm With {.List = F}
        F.MainGrid.Tag = C
        Dim Item As New ToolStripMenuItem(F.GridLayoutManagerCTRL1.GridInfoObject.DisplayName)
        Item.DropDownItems.Add(My.Resources.ChechInStatus3InBank, Nothing, AddressOf C.ToBank_Click)
        Item.DropDownItems.Add(My.Resources.ChechInStatus4Pass, Nothing, AddressOf C.Pass_Click)
        Item.DropDownItems.Add(My.Resources.ChechInStatus1Receive, Nothing, AddressOf C.UnPass_Click)
        F.Menu1.Items.Add(Item)
    End Sub

    Private Function SelectedRows() As Integer()
        Return List.MainGridView.GetSelectedRows().Select(Function(H) CInt(PelvaVel.myTools.DataTools.NullFilter(List.MainGridView.GetRowCellValue(H, "DetailCode"), 0))).Where(Function(Code) Code > 0).ToArray()
    End Function

    ''' <summary>
    ''' Asks Question for the rows, runs Action once a row and tells how it went: AllDone when
    ''' every row went, SomeDone (with the number done) and the errors when only some did.
    ''' </summary>
    Private Sub RunRows(ByVal Question As String, ByVal Action As Action(Of Integer), ByVal AllDone As String, ByVal SomeDone As String, Optional ByVal Asked As Func(Of Boolean) = Nothing)
        Dim R() As Integer = SelectedRows()
        If R.Length = 0 Then Exit Sub
        If PelvaVel.MyMsg.MyMsgBox(String.Format(Question, R.Length), MsgBoxStyle.YesNo Or MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton2) <> MsgBoxResult.Yes Then Exit Sub
        If Asked IsNot Nothing AndAlso Not Asked() Then Exit Sub
        Dim ErrCollection As New Collection
        For Each Code In R
            Try
                Action(Code)
            Catch ex As Exception
                ErrCollection.Add("[" & Str(Code) & "] :  " & ex.Message)
            End Try
        Next
        If ErrCollection.Count = R.Length Then
            PelvaVel.MyMsg.MyInfoBox(My.Resources.FailedAction, ErrCollection)
        ElseIf ErrCollection.Count = 0 Then
            PelvaVel.MyMsg.MyMsgBox(AllDone)
        Else
            PelvaVel.MyMsg.MyInfoBox(String.Format(SomeDone, R.Length - ErrCollection.Count), ErrCollection)
        End If
        If ErrCollection.Count < R.Length Then List.GridLayoutManagerCTRL1.RefreshData()
    End Sub

    ''' <summary>
    ''' A cheque that is not in a bank can be neither cleared there nor taken back; only a cheque
    ''' in hand (as STPListCheckInForOut counts them) goes to a bank.
    ''' </summary>
    Private Shared Sub MustBeInBank(ByVal Code As Integer)
        If New CheckInDocRow(Code).StatusID <> CheckInDocRow.Status.InBank Then Throw New PelvaVel.MyObjects.CustomException(My.Resources.CheckMustPutInBankBeforMSG)
    End Sub

    Private Shared Sub MustBeInHand(ByVal Code As Integer)
        Dim InHand = {CheckInDocRow.Status.Receive, CheckInDocRow.Status.NotPass, CheckInDocRow.Status.ReturnKharjCheck}
        If Not InHand.Contains(New CheckInDocRow(Code).StatusID) Then Throw New PelvaVel.MyObjects.CustomException(My.Resources.CheckHasBeenUsedBefor)
    End Sub

    Private Sub ToBank_Click(sender As Object, e As EventArgs)
        Dim Bank As Integer = 0, BankDate As String = "0"
        RunRows(My.Resources.MultiCheckToBank, Sub(Code)
                                                   MustBeInHand(Code)
                                                   CheckInDocRow.CheckInToBank(Code, Bank, PelvaVel.LocalSets.MYDate.ShamsiToMiladi(BankDate), BankDate)
                                               End Sub,
                My.Resources.AllCheckPutInBankMsg, My.Resources.SomeCheckPutInBankWarning,
                Function()
                    Bank = CInt(PelvaVel.MyInput.MyInputBox(My.Resources.BankName, Nothing, 0, Nothing, New DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit With {.DataSource = BankAccount.BankNameList(), .DisplayMember = "title", .ValueMember = "AccountSysCode"}))
                    If Bank = 0 Then Return False
                    BankDate = CStr(PelvaVel.MyInput.MyInputDateBox(My.Resources.CheckInBeHesabDate, AppVar.TodayMiladiDate, "0"))
                    Return BankDate <> "0"
                End Function)
    End Sub

    Private Sub Pass_Click(sender As Object, e As EventArgs)
        RunRows(My.Resources.MultiCheckToPass, Sub(Code)
                                                   MustBeInBank(Code)
                                                   DocTemplate.CheckInOutToBank(Code)
                                               End Sub, My.Resources.SuccecfulAction, My.Resources.SomeCheckPassWarning)
    End Sub

    Private Sub UnPass_Click(sender As Object, e As EventArgs)
        RunRows(My.Resources.MultiCheckToUnPass, Sub(Code)
                                                     MustBeInBank(Code)
                                                     CheckInDocRow.CheckInToTempBankUnPass(Code)
                                                 End Sub, My.Resources.AllCheckUnPassMsg, My.Resources.SomeCheckUnPassWarning)
    End Sub

    ''' <summary>
    ''' Shows the rows of Table (the cheques the main window's alarm found) in the layout of GIM.
    ''' </summary>
    Public Shared Sub CustomShow(ByVal Table As DataTable, ByVal GIM As GridInfosManager.GridInfosCLS)
        Dim Frm As New RooznamehListForm
        Try
            If GIM Is Nothing Then GIM = (New GridInfosManager("CheckInList", Nothing)).DefaultGridInfo
            Frm.GridLayoutManagerCTRL1.GridInfoObject = GIM
            Frm.GridLayoutManagerCTRL1.RestoreDefaultLayout()
            Frm.MdiParent = AppVar.MainMIDIForm
            PublicTools.CustomizeGridApearence(Frm.MainGrid)
            Frm.MainGrid.DataSource = Table
            Frm.Show()
            JoinMenus(Frm)
            Frm.Focus()
        Catch ex As Exception
            PelvaVel.MyMsg.MyErrorMsgBox(ex, "", False, PublicTools.EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
            Frm.Dispose()
        End Try
    End Sub
End Class
