' Prints the incoming cheques of one bank account onto cheque forms. CreateBanksMenu fills a bar
' menu with one button per bank. A click passes that bank's code and title to PrintBankForm, which
' asks for a date or a date range and reads the matching cheques through
' STPGridList_CheckIn_behesabByDate. It then stages the cheques in groups through
' AddCheckForPrint. Each finished group is printed by PrintChecksForm with the layout that
' LoadCheckInLayouts maps to the bank code, so one group is staged and printed before the next is
' added.
Option Compare Text
Imports PelvaVel
Imports PelvaVel.MySetting
Imports PelvaVel.MyMsg

Public Class CheckInBeHesabPrint


    ''' <summary>
    ''' Adds one button per row of BankAccount.BankNameList, showing the bank title and keeping its
    ''' AccountSysCode in Tag. Every button shares M_ItemClick, which is how the chosen bank reaches
    ''' PrintBankForm.
    ''' </summary>
    Public Shared Sub CreateBanksMenu(Optional BSI As DevExpress.XtraBars.BarSubItem = Nothing)
        Dim BanksList As DataTable = BankAccount.BankNameList()
        For Each BankItem As DataRow In BanksList.Rows
            Dim MyMenu As New DevExpress.XtraBars.BarButtonItem()
            MyMenu.Name = BankItem("title")
            MyMenu.Caption = BankItem("title")
            MyMenu.Tag = BankItem("AccountSysCode")
            AddHandler MyMenu.ItemClick, AddressOf M_ItemClick
            BSI.ItemLinks.Add(MyMenu)
        Next
    End Sub
    Public Shared Sub M_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        ' Tag holds the AccountSysCode set in CreateBanksMenu, and it is converted to the Integer
        ' BankCode here.
        PrintBankForm(e.Item.Tag, e.Item.Caption)
    End Sub
    Public Shared Sub PrintBankForm(BankCode As Integer, BankName As String)
        Dim CMD As MySqlServer.CustomCommand = Nothing
        Try
            CMD = New MySqlServer.CustomCommand("[STPGridList_CheckIn_behesabByDate]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
            Dim DateSpecForm As DateFilterForm = DateFilterForm.GetDateForm(Nothing, My.Resources.Resources.FilterDateInterval)


            ' A range is used when DateLimitOpt is checked; otherwise the single DateSpecTxt date
            ' is both start and end. Cancelling the dialog prints nothing.
            If DateSpecForm.DialogResult = DialogResult.OK Then
                If DateSpecForm.DateLimitOpt.Checked Then
                    CMD.Parameters("@BankCode", BankCode, "@Startdate", DateSpecForm.DateFromTxt.ShamsiDate, "@Enddate", DateSpecForm.DateToTxt.ShamsiDate)
                Else
                    CMD.Parameters("@BankCode", BankCode, "@Startdate", DateSpecForm.DateSpecTxt.ShamsiDate, "@Enddate", DateSpecForm.DateSpecTxt.ShamsiDate)
                End If
            Else
                Exit Sub
            End If
            Dim CheckInDT As DataTable = CMD.Fill()
            ' Disposed and cleared here so that the Finally block does not dispose it a second
            ' time.
            CMD.Dispose()
            CMD = Nothing
            Dim RowCount As Integer = 1 'check form row count 
            Dim LastCheckDate As String = String.Empty
            If CheckInDT.Rows.Count = 0 Then
                MyMsgBox(String.Format(My.Resources.Resources.MsgNoCheckInBank, BankName), MsgBoxStyle.Exclamation, "", Nothing, "")
                Exit Sub
            End If
            Dim CheckInPrintLayoutDic As New Dictionary(Of Integer, Integer)
            CheckInPrintLayoutDic = LoadCheckInLayouts()
            Dim PrintLayoutID As Integer

            ' A bank with no entry in the layout setting makes the lookup throw, and the empty
            ' Catch leaves PrintLayoutID at 0.
            Try
                PrintLayoutID = CheckInPrintLayoutDic(BankCode)
            Catch ex As Exception
            End Try

            ' Each form holds at most five cheques of one date. RowCount is the next Radif, and a
            ' group is printed when the date changes or RowCount reaches 6. For dates A, A, B the
            ' first form gets the two A rows, then B starts again at Radif 1.
            For Each DT As DataRow In CheckInDT.Rows
                If ((LastCheckDate <> DT("CheckDate")) Or RowCount > 5) And LastCheckDate <> String.Empty Then
                    PrintChecksForm(PrintLayoutID)
                    LastCheckDate = String.Empty
                    RowCount = 1
                End If
                AddCheckForPrint(DT, RowCount)

                LastCheckDate = DT("CheckDate")
                RowCount += 1
            Next
            ' Prints the last group, which the loop itself never flushes.
            PrintChecksForm(PrintLayoutID)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        Finally
            If CMD IsNot Nothing Then CMD.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Stages one cheque through STPAddCheckInForPrint. Radif is its position, 1 to 5, on the
    ''' current form, and Amount comes from the Ammountin column.
    ''' </summary>
    Private Shared Sub AddCheckForPrint(DR As DataRow, Radif As Integer)
        Dim CMD As New MySqlServer.CustomCommand("[STPAddCheckInForPrint]", Nothing, CommandType.StoredProcedure, Nothing, False, False, 0)
        CMD.Parameters("SerialNo", DR("SerialNo"),
                       "ACCNo", DR("ACCNo"),
                       "CheckDate", DR("CheckDate"),
                       "BankName", DR("BankName"),
                       "Amount", DR("Ammountin"), "Radif", Radif)
        CMD.Execute(True)
        CMD.Dispose()



    End Sub
    ''' <summary>
    ''' Errors are shown here and not rethrown, so PrintBankForm goes on to the next group after a
    ''' failed print.
    ''' </summary>
    Private Shared Sub PrintChecksForm(PrintLayoutID As Integer)
        Try

            Dim GridSetting As GridInfosManager.GridInfosCLS = New GridInfosManager("CheckInForPrint", Nothing).DefaultGridInfo
            Dim GridLayoutMngrCtrl As New GridLayoutManagerCTRL
            GridLayoutMngrCtrl.GridInfoObject = GridSetting
            Dim PrntRprtSystem As New PrintReportSystem(GridSetting, Nothing)
            PrntRprtSystem.PrintReport(False, False, PrintLayoutID)
        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try
    End Sub
    ''' <summary>
    ''' Reads the setting the settings window saves (the company's) as key;value pairs of bank code and layout ID. For example,
    ''' "12;3;15;4" gives {12:3, 15:4}. Empty gives an empty map.
    ''' </summary>
    Public Shared Function LoadCheckInLayouts() As Dictionary(Of Integer, Integer)
        Dim LayOutDic As New Dictionary(Of Integer, Integer)()
        Dim DicStr As String = CStr(SqlGetSetting("Program.CheckInLayouts", "", SettingType.CompanySetting, Nothing))
        If DicStr = String.Empty Then Return LayOutDic
        Dim ArrDic As String() = DicStr.Trim.Split(";")
        ' Keys sit at even indexes with their values right after them. Text that is not numeric
        ' fails the Integer conversion, and a repeated bank code makes Add throw.
        For i As Integer = 0 To ArrDic.Length - 1 Step 2
            Dim Key As Integer = ArrDic(i)
            Dim Val As Integer = ArrDic(i + 1)
            LayOutDic.Add(Key, Val)
        Next
        Return LayOutDic
    End Function
End Class
