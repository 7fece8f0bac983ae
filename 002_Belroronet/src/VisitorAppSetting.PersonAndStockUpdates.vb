' Sends local person and stock tables to a remote service and imports remotely created customers
' and shop users into local records. UpdatePerson and UpdateStock read each table group, send it
' through MS, and, when the returned status shows success, call the matching confirm routine on
' the same rows. Every failure is added to a shared error list instead of ending the run. When
' SendNotification is True, that list becomes one notification, and a timer is paused at the start
' and restored afterwards from its checkbox. Option Compare Text makes the "ok" status checks
' case-insensitive, so "OK" or "Ok" also count as success.
Option Compare Text

Imports PreviewManager
Imports Belroro.net.DataProvider

Imports PelvaVel

Imports DevExpress.XtraBars
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.Data
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraEditors
Imports System.Timers
Imports DevExpress.XtraNavBar

Partial Public Class VisitorAppSetting
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Public Variables"

#End Region

#Region "MF Timer"

    ''' <summary>
    ''' With SendNotification = True this is a timer-driven run. LocationTimer is stopped for the
    ''' whole run and, when AutoUpdateLocationCHK is checked, restarted in Finally, including after
    ''' the early exit for no connection.
    ''' ErrList is ByRef, so a caller can pass one list and collect errors from several runs.
    ''' </summary>
    Public Sub UpdatePerson(Optional SendNotification As Boolean = True, Optional ByRef ErrList As List(Of String) = Nothing)
        Try
            If SendNotification = True Then
                LocationTimer.Enabled = False
            End If

            ' Exit Sub still runs the Finally block, so the timer is restored. The run sends
            ' nothing and shows no notification.
            If Not RestWebService.CheckForInternetConnection() Then Exit Sub

            ' A new list is created only when the caller passes none. A list that is passed in
            ' keeps its existing entries, so the ErrList.Count test before the notification also
            ' counts errors added by earlier runs.
            If ErrList Is Nothing Then
                ErrList = New List(Of String)
            End If

            Dim dtQuery As DataTable
            Dim _dt As Object
            Dim Status As String
            Dim TotalCount, rowNum As Integer
            Dim ArrRowNum As Integer
            Dim dt As DataTable

            ' Each table group has its own Try, so a failure in one group only adds an ErrList
            ' entry and the next group still runs. The order is codes, deleted codes, persons,
            ' person remains, zones, then commercial data.
            Try
                dtQuery = CodeMNGDWN_GetAll()
                dtQuery.TableName = NameOf(CodeMNGDWN)

                If dtQuery IsNot Nothing AndAlso dtQuery.Rows.Count > 0 Then
                    MS.CodeMNGDWN_Update(dtQuery, DongleCode)
                    ' This confirm runs only if the MS call above returned without throwing. A
                    ' throw skips it and lands in the Catch below.
                    CodeMNGDWN_UpdateConfirm(dtQuery)
                End If
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(CodeMNGDWN)))
            End Try

            Try
                dtQuery = CodeMNGDWN_Deleted()
                dtQuery.TableName = NameOf(DeletedCodeMNGDWN)

                If dtQuery IsNot Nothing AndAlso dtQuery.Rows.Count > 0 Then
                    MS.Person_Delete(dtQuery, DongleCode)
                    ' Deleted codes are confirmed only after MS.Person_Delete returns normally.
                    CodeMNGDWN_DeletedConfirm(dtQuery)
                End If
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(DeletedCodeMNGDWN)))
            End Try

            Try
                dtQuery = Person_GetAll()
                dtQuery.TableName = NameOf(Person)

                If dtQuery IsNot Nothing AndAlso dtQuery.Rows.Count > 0 Then
                    TotalCount = 0
                    Status = ""
                    ' Rows are sent in batches of at most 50 so that each call carries a bounded
                    ' table.
                    ArrRowNum = 50

                    ' Example with 120 rows: rowNum is 20, so TotalCount is (120 - 20) / 50 + 1 =
                    ' 3. With 30 rows the first branch sets one batch of 30. With 100 or 50 rows
                    ' rowNum is 0, giving 2 batches or 1 batch.
                    rowNum = dtQuery.Rows.Count Mod ArrRowNum
                    If ArrRowNum > dtQuery.Rows.Count Then
                        TotalCount = 1
                        ArrRowNum = dtQuery.Rows.Count
                    Else
                        ' "/" produces a Double and IIf returns Object. In both branches the
                        ' division is exact, so assigning the result to the Integer loses nothing.
                        TotalCount = IIf(rowNum = 0, dtQuery.Rows.Count / ArrRowNum, (dtQuery.Rows.Count - rowNum) / ArrRowNum + 1)
                    End If
                    For k As Integer = 0 To TotalCount - 1
                        ' For k = 2 with 120 rows, Skip(100).Take(50) yields the last 20 rows.
                        ' CopyToDataTable builds a new table, so renaming dt leaves dtQuery
                        ' unchanged.
                        _dt = dtQuery.AsEnumerable().Skip(k * ArrRowNum).Take(ArrRowNum).CopyToDataTable()
                        dt = _dt
                        dt.TableName = NameOf(Person)
                        ' A batch is confirmed only when the service answers "ok". Otherwise the
                        ' method waits 2 seconds and resends the same batch once. If that also
                        ' fails, the table name is added to ErrList and the loop moves on to the
                        ' next batch.
                        Status = MS.Person_Update_WithoutDeleteV2(dt, DongleCode)
                        If Status = "ok" Then
                            Person_UpdateConfirm(dt)
                        Else
                            Threading.Thread.Sleep(2000)
                            Status = MS.Person_Update_WithoutDeleteV2(dt, DongleCode)
                            If Status = "ok" Then
                                Person_UpdateConfirm(dt)
                            Else
                                ' dtQuery.TableName is "Person" here. Each failed batch adds its
                                ' own entry, so the same text can appear several times in ErrList.
                                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, dtQuery.TableName))
                            End If
                        End If
                    Next
                End If
            Catch ex As Exception
                ' An exception in any batch lands here and stops the remaining Person batches.
                ' UpdateStock instead wraps each batch in its own Try.
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(Person)))
            End Try

            Try
                dtQuery = Person_GetRemainCheckRemain()
                ' The error text uses "PersonRemain", but each batch sent below is renamed to
                ' NameOf(Person).
                dtQuery.TableName = "PersonRemain"

                If dtQuery IsNot Nothing AndAlso dtQuery.Rows.Count > 0 Then
                    Dim PersonTotalCount = 0
                    Dim PersonArrRowNum = 50
                    Dim PersonStatus = ""


                    ' This uses the same 50-row split as the Person batches: 75 rows give rowNum
                    ' 25 and (75 - 25) / 50 + 1 = 2 batches.
                    Dim PersonrowNum = dtQuery.Rows.Count Mod PersonArrRowNum
                    If PersonArrRowNum > dtQuery.Rows.Count Then
                        PersonTotalCount = 1
                        PersonArrRowNum = dtQuery.Rows.Count
                    Else
                        PersonTotalCount = IIf(PersonrowNum = 0, dtQuery.Rows.Count / PersonArrRowNum, (dtQuery.Rows.Count - PersonrowNum) / PersonArrRowNum + 1)
                    End If
                    For i As Integer = 0 To PersonTotalCount - 1
                        Dim _dt1 As Object = dtQuery.AsEnumerable().Skip(i * PersonArrRowNum).Take(PersonArrRowNum).CopyToDataTable()
                        Dim dt1 As DataTable = _dt1
                        dt1.TableName = NameOf(Person)
                        PersonStatus = MS.PersonUpdateRemain(dt1, DongleCode)
                        ' Success is again "ok" with one retry after 2 seconds. Unlike the Person
                        ' batches, no confirm routine runs after a successful send.
                        If PersonStatus <> "ok" Then
                            Threading.Thread.Sleep(2000)
                            PersonStatus = MS.PersonUpdateRemain(dt1, DongleCode)
                            If PersonStatus <> "ok" Then
                                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, dtQuery.TableName))
                            End If
                        End If

                    Next
                End If
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "PersonRemain"))
            End Try

            Try
                dtQuery = Zone_GetAll()
                dtQuery.TableName = NameOf(Zone)

                ' Zones have no row-count check, so the table is passed to MS even when it is
                ' empty.
                MS.Zone_Update(dtQuery, DongleCode)
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(Zone)))
            End Try

            Try
                dtQuery = PersonComercial()
                dtQuery.TableName = "PersonComercial"

                ' Commercial data is also passed without a row-count check.
                MS.PersonCommercial_Update(dtQuery, DongleCode)
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "PersonComercial"))
            End Try

            ' The message starts with a line break and puts each ErrList entry on its own line.
            ' That text is then placed into the AndroidSendErr resource format.
            If SendNotification = True Then
                If ErrList.Count > 0 Then
                    Dim Message As String = vbCrLf
                    For Each item In ErrList
                        Message += item + vbCrLf
                    Next
                    ' The error and success branches pass the same first argument and title and
                    ' differ only in the message text.
                    CreateNotification("f70d883c-4cef-4333-a747-b1bd475afcc8", My.Resources.UpdatePersonTxt, String.Format(My.Resources.AndroidSendErr, Message))
                Else
                    CreateNotification("f70d883c-4cef-4333-a747-b1bd475afcc8", My.Resources.UpdatePersonTxt, My.Resources.UpdatePersonSuccesfulTxt)
                End If
            End If
        Catch ex As Exception
        Finally
            ' Finally also runs after the early Exit Sub and after exceptions swallowed by the
            ' outer Catch. The timer state comes from the checkbox at the end of the run, not at
            ' its start.
            If SendNotification = True Then
                LocationTimer.Enabled = AutoUpdateLocationCHK.Checked
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs UpdateStock on a new thread with its default arguments: SendNotification True and no
    ''' ErrList. The handler returns at once without waiting, and exceptions thrown inside
    ''' UpdateStock are not seen by this Try.
    ''' </summary>
    Public Sub UpdateStockWithTimer() Handles StockTimer.Elapsed
        Try
            Dim MyThreadStart As New System.Threading.ThreadStart(AddressOf UpdateStock)
            Dim MyThread As New System.Threading.Thread(MyThreadStart)
            MyThread.Start()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as UpdatePerson: pause the timer, check the connection, send each
    ''' table group with its own error capture, notify, then restore StockTimer in Finally.
    ''' </summary>
    Public Sub UpdateStock(Optional SendNotification As Boolean = True, Optional ByRef ErrList As List(Of String) = Nothing)
        Try
            ' StockTimer is stopped while sending and, when AutoStockUpdateCHK is checked, restarted
            ' in Finally. This holds even on an early exit or an exception.
            If SendNotification = True Then
                StockTimer.Enabled = False
            End If

            ' Without a connection the Finally block still restores StockTimer. No notification is
            ' shown.
            If Not RestWebService.CheckForInternetConnection() Then Exit Sub

            ' A list passed in by the caller keeps its entries, so they appear in this run's
            ' notification.
            If ErrList Is Nothing Then
                ErrList = New List(Of String)
            End If

            Dim dtQuery As DataTable
            Dim _dt As Object
            Dim rowNum As Integer
            Dim dt As DataTable
            Dim Status As String

            ' If this fetch throws, the error is recorded and the stock batches are skipped.
            Try
                dtQuery = Stock_GetAll()
                dtQuery.TableName = NameOf(Stock)
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(Stock)))
            End Try

            ' Stock rows use the same 50-row batching as persons. For example, 260 rows give
            ' rowNum 10 and (260 - 10) / 50 + 1 = 6 batches, the last holding 10 rows.
            If dtQuery IsNot Nothing AndAlso dtQuery.Rows.Count > 0 Then
                Dim TotalCount = 0
                Dim ArrRowNum = 50

                rowNum = dtQuery.Rows.Count Mod ArrRowNum
                If ArrRowNum > dtQuery.Rows.Count Then
                    TotalCount = 1
                    ArrRowNum = dtQuery.Rows.Count
                Else
                    TotalCount = IIf(rowNum = 0, dtQuery.Rows.Count / ArrRowNum, (dtQuery.Rows.Count - rowNum) / ArrRowNum + 1)
                End If
                For k As Integer = 0 To TotalCount - 1
                    ' Each batch has its own Try, so an exception in one batch adds an entry and
                    ' the loop goes on to the next batch.
                    Try
                        _dt = dtQuery.AsEnumerable().Skip(k * ArrRowNum).Take(ArrRowNum).CopyToDataTable()
                        dt = _dt
                        dt.TableName = NameOf(Stock)
                        ' Success for stock is the status "1", not "ok". The batch's own row count
                        ' and True are passed along with it.
                        Status = MS.Stock_Update_WithoutDeleteV3(dt, DongleCode, dt.Rows.Count, True)
                        If Status = "1" Then
                            Stock_UpdateConfirm(dt)
                        Else
                            Threading.Thread.Sleep(2000)
                            Status = MS.Stock_Update_WithoutDeleteV3(dt, DongleCode, dt.Rows.Count, True)
                            If Status = "1" Then
                                Stock_UpdateConfirm(dt)
                            Else
                                ' One entry is added per failed batch, labelled with
                                ' NameOf(Stock).
                                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, dtQuery.TableName))
                            End If
                        End If
                    Catch ex As Exception
                        ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, dtQuery.TableName))
                    End Try
                Next
            End If

            ' From here on each group has its own Try. Only StockRemain, StockDelete,
            ' StockDetailRemain and TypeOfSettlement are skipped when empty; the other groups are
            ' passed even with zero rows.
            Try
                dtQuery = Stock_GetRemain()
                dtQuery.TableName = NameOf(StockRemain)

                If dtQuery IsNot Nothing AndAlso dtQuery.Rows.Count > 0 Then
                    ' Remaining stock is sent as a single table, not in batches, and no confirm
                    ' routine follows.
                    MS.StockUpdateRemain(dtQuery, DongleCode)
                End If
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(StockRemain)))
            End Try

            Try
                dtQuery = Stock_Deleted()
                dtQuery.TableName = NameOf(StockDelete)

                If dtQuery IsNot Nothing AndAlso dtQuery.Rows.Count > 0 Then
                    MS.Stock_Delete(dtQuery, DongleCode)
                    ' Deleted stock rows are confirmed only after MS.Stock_Delete returns without
                    ' throwing.
                    Stock_DeletedConfirm(dtQuery)
                End If
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(StockDelete)))
            End Try

            Try
                dtQuery = stockGroup3_GetAll()
                dtQuery.TableName = NameOf(StockGroup3)

                MS.stockGroup3_Update(dtQuery, DongleCode)
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(StockGroup3)))
            End Try

            Try
                dtQuery = GoodsColor_GetAll()
                ' The table name and the error text both come from NameOf(GoodColod), so both show
                ' that identifier as written.
                dtQuery.TableName = NameOf(GoodColod)

                MS.GoodColor_Update(dtQuery, DongleCode)
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(GoodColod)))
            End Try

            Try
                dtQuery = GoodsSize_GetAll()
                dtQuery.TableName = NameOf(GoodSize)

                MS.GoodSize_Update(dtQuery, DongleCode)
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(GoodSize)))
            End Try

            Try
                dtQuery = WareHouse_GetAll()
                dtQuery.TableName = NameOf(WareHouse)

                MS.WareHouse_Update(dtQuery, DongleCode)
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(WareHouse)))
            End Try


            Try
                dtQuery = StockDetailRemain_GetAll()
                dtQuery.TableName = "StockDetailRemain"

                If dtQuery IsNot Nothing AndAlso dtQuery.Rows.Count > 0 Then
                    MS.StockDetailRemain_Update(dtQuery, DongleCode)
                End If
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "StockDetailRemain"))
            End Try

            Try
                dtQuery = TypeOfSettlement()
                dtQuery.TableName = NameOf(TypeOfSettlement)

                If dtQuery IsNot Nothing AndAlso dtQuery.Rows.Count > 0 Then
                    MS.TypeOfSettlement_Update(dtQuery, DongleCode)
                End If
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(TypeOfSettlement)))
            End Try

            Try
                dtQuery = GoodsQuota()
                dtQuery.TableName = NameOf(GoodsQuota)

                MS.GoodsQuota_Update(dtQuery, DongleCode)
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(GoodsQuota)))
            End Try

            Try
                dtQuery = GoodGroup1Person()
                dtQuery.TableName = NameOf(GoodGroup1Person)

                MS.GoodsGroup1PersonAccount_Update(dtQuery, DongleCode)
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(GoodGroup1Person)))
            End Try

            Try
                dtQuery = GoodGroup2Person()
                dtQuery.TableName = NameOf(GoodGroup2Person)

                MS.GoodsGroup2PersonAccount_Update(dtQuery, DongleCode)
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(GoodGroup2Person)))
            End Try

            Try
                dtQuery = GoodsPromotion_GetAll()
                dtQuery.TableName = NameOf(GoodsPromotion)

                MS.Promotion_Update(dtQuery, DongleCode)
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(GoodsPromotion)))
            End Try

            Try
                dtQuery = ShopWareHouse_GetAll()
                dtQuery.TableName = NameOf(ShopWareHouse)

                MS.ShopWareHouse(dtQuery, DongleCode)
            Catch ex As Exception
                ErrList.Add(String.Format(My.Resources.AndroidSendDataErr, NameOf(ShopWareHouse)))
            End Try



            ' Builds the same kind of combined message as UpdatePerson, but with the stock title
            ' and texts.
            If SendNotification = True Then
                If ErrList.Count > 0 Then
                    Dim Message As String = vbCrLf
                    For Each item In ErrList
                        Message += item + vbCrLf
                    Next
                    CreateNotification("f70d883c-4cef-4333-a747-b1bd475afcc8", My.Resources.UpdateStockTxt, String.Format(My.Resources.AndroidSendErr, Message))
                Else
                    CreateNotification("f70d883c-4cef-4333-a747-b1bd475afcc8", My.Resources.UpdateStockTxt, My.Resources.UpdateStockSuccesfulTxt)
                End If
            End If
        Catch ex As Exception
        Finally
            ' StockTimer restarts only while AutoStockUpdateCHK is checked, even if the checkbox
            ' changed during the run.
            If SendNotification = True Then
                StockTimer.Enabled = AutoStockUpdateCHK.Checked
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Turns PersonTimer on or off directly. The methods shown here never change PersonTimer;
    ''' UpdatePerson pauses LocationTimer instead.
    ''' </summary>
    Private Sub AutoPersonUpdateCHK_CheckedChanged(sender As Object, e As EventArgs) Handles AutoPersonUpdateCHK.CheckedChanged
        If AutoPersonUpdateCHK.Checked Then
            PersonTimer.Enabled = True
        Else
            PersonTimer.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' UpdateStock re-enables StockTimer in its Finally only when this checkbox is checked.
    ''' </summary>
    Private Sub AutoStockUpdateCHK_CheckedChanged(sender As Object, e As EventArgs) Handles AutoStockUpdateCHK.CheckedChanged
        If AutoStockUpdateCHK.Checked Then
            StockTimer.Enabled = True
        Else
            StockTimer.Enabled = False
        End If
    End Sub

    Private Sub AutoPersonUpdateTimer_EditValueChanged(sender As Object, e As EventArgs) Handles AutoPersonUpdateTimer.EditValueChanged
        ' EditValue is in minutes and Interval is in milliseconds, so a value of 5 gives 5 * 60000
        ' = 300000.
        PersonTimer.Interval = AutoPersonUpdateTimer.EditValue * 60000
    End Sub

    Private Sub AutoStockUpdateTimer_EditValueChanged(sender As Object, e As EventArgs) Handles AutoStockUpdateTimer.EditValueChanged
        ' The same conversion applies to stock: 10 minutes gives an Interval of 600000
        ' milliseconds.
        StockTimer.Interval = AutoStockUpdateTimer.EditValue * 60000
    End Sub

    Private Sub GetInvoiceBTN_Click(sender As Object, e As EventArgs)
        GetInvoice(False, False)
    End Sub
    Private Sub GetPersonBTN_Click(sender As Object, e As EventArgs)
        GetPerson()
    End Sub
#End Region

#Region "GetPerson"
    ''' <summary>
    ''' Imports customers created on the remote side. Each item is saved locally, its new account
    ''' and person rows are read back and sent, and those rows are then confirmed locally. Unlike
    ''' the timer-driven updates, this reports through message boxes.
    ''' </summary>
    Private Sub GetPerson()
        Try
            If Not RestWebService.CheckForInternetConnection() Then
                MyMsgBox(My.Resources.NotConnectToInternet, MsgBoxStyle.OkOnly, "", Nothing, "")
                Exit Sub
            End If

            Dim PersonCount = 0

            ' If this returns Nothing, the method exits without any message. An empty list instead
            ' shows the "no person on server" message.
            Dim temp = MS.TemporaryPerson_GetAll(DongleCode)
            If temp Is Nothing Then
                Exit Sub
            End If
            For Each item As VisitorAndroidService.Customer In temp
                ' The item is saved first so that the lookups below, keyed by
                ' Ocust.NewAccountCode, can find the rows just written.
                Dim Ocust As New Customer(item)
                Ocust.Save()

                Dim NewDtAccountcode = CodeMNGDWN_OneAccount(Ocust.NewAccountCode)
                NewDtAccountcode.TableName = NameOf(CodeMNGDWN)
                If NewDtAccountcode IsNot Nothing AndAlso NewDtAccountcode.Rows.Count > 0 Then
                    MS.TemporaryCodeMngDwn_Update(NewDtAccountcode, DongleCode)
                    CodeMNGDWN_UpdateConfirm(NewDtAccountcode)
                End If

                Dim CustomerDt = Person_OnePerson(Ocust.NewAccountCode)
                CustomerDt.TableName = NameOf(Person)

                If CustomerDt IsNot Nothing AndAlso CustomerDt.Rows.Count > 0 Then
                    ' AccountSysCode is converted to a string before it is passed with the person
                    ' table.
                    MS.TemporaryPerson_Update(CustomerDt, DongleCode, CStr(Ocust.AccountSysCode))
                    Person_UpdateConfirm(CustomerDt)
                End If
                ' The count rises for every imported item, even when neither lookup returned rows.
                PersonCount += 1
            Next
            If PersonCount > 0 Then
                MyMsgBox(String.Format(My.Resources.AndroidGetPersonMSG, PersonCount), MsgBoxStyle.Information, "", Nothing, "")
            Else
                MyMsgBox(My.Resources.Android_NotExistsAnyPersonOnServer, MsgBoxStyle.Information, "", Nothing, "")
            End If


        Catch ex As Exception
            ' An exception stops the loop. Items saved and sent before it stay that way, and the
            ' error box receives the text built by EmailErrMsg.
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Follows the same steps as GetPerson, but takes items from MS.ShopUser_GetAll and sends
    ''' person rows through MS.ShopUser_Update. It shows the same resource messages as GetPerson.
    ''' </summary>
    Private Sub GetShopPerson()
        Try
            If Not RestWebService.CheckForInternetConnection() Then
                MyMsgBox(My.Resources.NotConnectToInternet, MsgBoxStyle.OkOnly, "", Nothing, "")
                Exit Sub
            End If

            Dim PersonCount = 0

            Dim temp = MS.ShopUser_GetAll(DongleCode)
            ' If the list is Nothing, the method exits silently; an empty list shows the "no
            ' person on server" message.
            If temp Is Nothing Then
                Exit Sub
            End If
            For Each item As VisitorAndroidService.ShopUser In temp
                ' A Customer is built here from a ShopUser item and saved before its rows are
                ' looked up.
                Dim Ocust As New Customer(item)
                Ocust.Save()

                Dim NewDtAccountcode = CodeMNGDWN_OneAccount(Ocust.NewAccountCode)
                NewDtAccountcode.TableName = NameOf(CodeMNGDWN)
                If NewDtAccountcode IsNot Nothing AndAlso NewDtAccountcode.Rows.Count > 0 Then
                    MS.TemporaryCodeMngDwn_Update(NewDtAccountcode, DongleCode)
                    CodeMNGDWN_UpdateConfirm(NewDtAccountcode)
                End If

                Dim CustomerDt = Person_OnePerson(Ocust.NewAccountCode)
                CustomerDt.TableName = NameOf(Person)

                If CustomerDt IsNot Nothing AndAlso CustomerDt.Rows.Count > 0 Then
                    MS.ShopUser_Update(CustomerDt, DongleCode, CStr(Ocust.AccountSysCode))
                    Person_UpdateConfirm(CustomerDt)
                End If
                ' Each shop user adds one to the count shown in the final message, whether or not
                ' its rows were found and sent.
                PersonCount += 1
            Next
            If PersonCount > 0 Then
                MyMsgBox(String.Format(My.Resources.AndroidGetPersonMSG, PersonCount), MsgBoxStyle.Information, "", Nothing, "")
            Else
                MyMsgBox(My.Resources.Android_NotExistsAnyPersonOnServer, MsgBoxStyle.Information, "", Nothing, "")
            End If


        Catch ex As Exception
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod(), ""))
        End Try
    End Sub

    Private Sub GetShopUsetBTN_Click(sender As Object, e As EventArgs) Handles GetShopUsetBTN.Click
        GetShopPerson()
    End Sub
End Class
