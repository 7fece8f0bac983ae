' Loads this form's saved sync preferences and pushes local business data to a remote web service
' through MS, always passing DongleCode. On load, per-user checkbox states and minute counts are
' read from the settings store, and the minute counts become timer intervals; the person timer
' later starts a background thread that calls UpdatePerson. The update button runs a fixed
' sequence of sections, each gated by its checkbox: read a table from DataProvider, name it, send
' it, and record any failure in SendDataErrList instead of stopping. UpdateStock and UpdatePerson
' append to that same list, and the final message box summarizes it. Option Compare Text makes
' string comparisons here, including the "ok" result checks, case-insensitive.
Option Compare Text

Imports PelvaVel
Imports PelvaVel.MyMsg

Partial Public Class VisitorAppSetting
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Restores the form's state before it is shown. Every setting key has the form "Interface."
    ''' plus the form name plus the control name, so renaming the form or a control orphans its
    ''' stored value and the given default is used instead.
    ''' </summary>
    Private Sub VisitorAppSetting_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        GetUserAndroid()
        GetShopUser()
        Dim FormName As String = Me.Name
        SetFormBounds(Me, FormName)

        ' The stored text is converted with CBool, so a missing setting falls back to "False" and
        ' the box starts unchecked.
        AutoUpdateGPSTrackingCHK.Checked = CBool(MySetting.SqlGetSetting("Interface." + FormName + "AutoUpdateGPSTrackingCHK", "False", MySetting.SettingType.User, FormName + "AutoUpdateGPSTrackingCHK"))
        AutoDownloadInvoiceAndPersonCHK.Checked = CBool(MySetting.SqlGetSetting("Interface." + FormName + "AutoDownloadInvoiceAndPersonCHK", "False", MySetting.SettingType.User, FormName + "AutoDownloadInvoiceAndPersonCHK"))
        AutoUpdateLocationCHK.Checked = CBool(MySetting.SqlGetSetting("Interface." + FormName + "AutoUpdateLocationCHK", "False", MySetting.SettingType.User, FormName + "AutoUpdateLocationCHK"))
        AutoStockUpdateCHK.Checked = CBool(MySetting.SqlGetSetting("Interface." + FormName + "AutoStockUpdateCHK", "False", MySetting.SettingType.User, FormName + "AutoStockUpdateCHK"))
        AutoPersonUpdateCHK.Checked = CBool(MySetting.SqlGetSetting("Interface." + FormName + "AutoPersonUpdateCHK", "False", MySetting.SettingType.User, FormName + "AutoPersonUpdateCHK"))

        AutoStockUpdateTimer.EditValue = MySetting.SqlGetSetting("Interface." + FormName + "AutoStockUpdateTimer", "60", MySetting.SettingType.User, FormName + "AutoStockUpdateTimer")
        AutoPersonUpdateTimer.EditValue = MySetting.SqlGetSetting("Interface." + FormName + "AutoPersonUpdateTimer", "60", MySetting.SettingType.User, FormName + "AutoPersonUpdateTimer")

        InvoiceDownLoadTimeBox.EditValue = MySetting.SqlGetSetting("Interface." + FormName + "InvoiceDownLoadTimeBox", "60", MySetting.SettingType.User, FormName + "InvoiceDownLoadTimeBox")
        ' Interval is in milliseconds and the box holds minutes. For example, the default 60 gives
        ' 60 * 60000 = 3,600,000 ms, one hour. The string from settings is converted implicitly
        ' when multiplied.
        InvoiceTimer.Interval = InvoiceDownLoadTimeBox.EditValue * 60000

        UpdateGPSTimeBox.EditValue = MySetting.SqlGetSetting("Interface." + FormName + "UpdateGPSTimeBox", "60", MySetting.SettingType.User, FormName + "UpdateGPSTimeBox")
        GPSTimer.Interval = UpdateGPSTimeBox.EditValue * 60000

        UpdateLocationTimeBox.EditValue = MySetting.SqlGetSetting("Interface." + FormName + "UpdateLocationTimeBox", "60", MySetting.SettingType.User, FormName + "UpdateLocationTimeBox")
        LocationTimer.Interval = UpdateLocationTimeBox.EditValue * 60000

        ' This second read replaces the value loaded into the same box above. With no stored
        ' setting, the default here, 150, is what the box ends with, giving 150 * 60000 =
        ' 9,000,000 ms.
        AutoPersonUpdateTimer.EditValue = MySetting.SqlGetSetting("Interface." + FormName + "AutoPersonUpdateTimer", "150", MySetting.SettingType.User, FormName + "AutoPersonUpdateTimer")
        PersonTimer.Interval = AutoPersonUpdateTimer.EditValue * 60000

        ' Re-reads the stock interval with the same key and default as above, then derives
        ' StockTimer's interval from it.
        AutoStockUpdateTimer.EditValue = MySetting.SqlGetSetting("Interface." + FormName + "AutoStockUpdateTimer", "60", MySetting.SettingType.User, FormName + "AutoStockUpdateTimer")
        StockTimer.Interval = AutoStockUpdateTimer.EditValue * 60000


        SetCompanyData()

    End Sub
    ''' <summary>
    ''' Runs on each PersonTimer tick and hands the work to a new thread, so the person upload does
    ''' not run on the timer's callback. It passes True and no error list, so nothing collects
    ''' per-section failures for this path. The Try only covers creating and starting the thread; an
    ''' exception thrown inside UpdatePerson on that thread is not caught here.
    ''' </summary>
    Public Sub UpdatePersonWithTimer() Handles PersonTimer.Elapsed
        Try
            Dim updess As New Threading.Thread(New Threading.ThreadStart(Sub() UpdatePerson(True, Nothing)))
            updess.Start()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Manual full upload. Each section advances the progress bar by one step after it runs,
    ''' whether it was checked or not, and catches its own exceptions so the remaining sections
    ''' still run.
    ''' </summary>
    Private Sub UpdateServerBTN_Click(sender As Object, e As EventArgs) Handles UpdateServerBTN.Click

        ' Checks connectivity first so that a missing connection gives one message rather than a
        ' failure entry for every checked section.
        If Not RestWebService.CheckForInternetConnection() Then
            MyMsgBox(My.Resources.NotConnectToInternet, MsgBoxStyle.OkOnly, "", Nothing, "")
            Exit Sub
        End If
        ' Starts a fresh error list for this click. UpdateStock and UpdatePerson below receive it
        ' and add their own entries, and the summary at the end reads all of them.
        SendDataErrList = New List(Of String)
        Dim DT As New DataTable

        ProgressBarControl1.Properties.Step = 1
        ProgressBarControl1.Properties.PercentView = True
        ProgressBarControl1.Properties.Maximum = 11
        ProgressBarControl1.Properties.Minimum = 0
        Try
            ' Sections that check the row count skip the server call entirely when the local table
            ' is empty.
            If chkCodeMNGUP.Checked Then
                Try
                    DT = DataProvider.CodeMNGUP_GetAll()
                    DT.TableName = "CodeMNGUP"
                    If Not DT Is Nothing AndAlso DT.Rows.Count > 0 Then
                        MS.CodeMNGUP_Update(DT, DongleCode)
                    End If
                Catch ex As Exception
                    SendDataErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "CodeMNGUP"))
                End Try
            End If

            ' Update forces the bar to repaint right away, because the whole upload runs on the UI
            ' thread and the form cannot repaint between steps otherwise.
            ProgressBarControl1.PerformStep()
            ProgressBarControl1.Update()
            If chkPolicys.Checked Then
                Try
                    DT = DataProvider.Policys_GetAll()
                    DT.TableName = "Policys"
                    If Not DT Is Nothing AndAlso DT.Rows.Count > 0 Then
                        MS.Policys_Update(DT, DongleCode)
                    End If
                Catch ex As Exception
                    SendDataErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "Policys"))
                End Try
            End If

            ProgressBarControl1.PerformStep()
            ProgressBarControl1.Update()
            If chkGroupPolicys.Checked Then
                Try
                    DT = DataProvider.GroupPolicys_GetAll()
                    DT.TableName = "GroupPolicys"
                    If Not DT Is Nothing AndAlso DT.Rows.Count > 0 Then
                        ' A failure here adds an entry to SendDataErrList for the final summary.
                        MS.GroupPolicys_Update(DT, DongleCode)
                    End If
                Catch ex As Exception
                    SendDataErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "GroupPolicys"))
                End Try
            End If

            ProgressBarControl1.PerformStep()
            ProgressBarControl1.Update()
            If chkUsers.Checked Then
                Try
                    DT = DataProvider.Users_GetAll()
                    DT.TableName = "Users"
                    If Not DT Is Nothing AndAlso DT.Rows.Count > 0 Then
                        MS.Users_Update(DT, DongleCode)
                    End If
                Catch ex As Exception
                    SendDataErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "Users"))
                End Try
            End If

            ProgressBarControl1.PerformStep()
            ProgressBarControl1.Update()
            If chkStockGroup1.Checked Then
                Try
                    DT = DataProvider.stockGroup1_GetAll()
                    DT.TableName = "stockGroup1"
                    ' The stock group tables are sent without a row-count check, so an empty table
                    ' still reaches the server.
                    MS.stockGroup1_Update(DT, DongleCode)
                Catch ex As Exception
                    SendDataErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "stockGroup1"))
                End Try
            End If

            ProgressBarControl1.PerformStep()
            ProgressBarControl1.Update()
            If chkStockGroup2.Checked Then
                Try
                    DT = DataProvider.stockGroup2_GetAll()
                    DT.TableName = "stockGroup2"
                    MS.stockGroup2_Update(DT, DongleCode)
                Catch ex As Exception
                    SendDataErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "stockGroup2"))
                End Try
            End If


            ProgressBarControl1.PerformStep()
            ProgressBarControl1.Update()
            If chkStock.Checked Then
                ' Stock upload is delegated; it receives the shared error list and reports
                ' failures through it instead of this method's Try blocks.
                UpdateStock(False, SendDataErrList)
            End If

            ' There is no progress step before this block, and a failure here is listed in the
            ' summary.
            If GoodsCategoryCHK.Checked Then
                Try
                    DT = DataProvider.GoodsCategory_GetAll()
                    DT.TableName = "Category"
                    If Not DT Is Nothing AndAlso DT.Rows.Count > 0 Then
                        ' Before the category table is sent, each category that has image bytes
                        ' but no URL yet has its photo uploaded. The URL returned by the service
                        ' is then saved locally so the same image is not uploaded again on the
                        ' next run.
                        For Each DR As DataRow In DT.Rows
                            Dim GoodCat As New GoodsCatCLS(CInt(DR("ID")))
                            If Not GoodCat.ImageByte Is Nothing And GoodCat.ImageURL = "" Then
                                GoodCat.ImageURL = MS.GoodsCategoryPhoto_Manage(GoodCat.ID, True, DongleCode, GoodCat.ImageByte)
                                GoodCat.UpdateImageURL()
                            End If
                        Next
                        MS.GoodsCategory_Update(DT, DongleCode)
                    End If
                Catch ex As Exception
                    SendDataErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "Category"))
                End Try
            End If

            ProgressBarControl1.PerformStep()
            ProgressBarControl1.Update()
            If chkPersonGroup1.Checked Then
                Try
                    DT = DataProvider.PersonGroup1_GetAll()
                    DT.TableName = "PersonGroup1"
                    MS.PersonGroup1_Update(DT, DongleCode)
                Catch ex As Exception
                    SendDataErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "PersonGroup1"))
                End Try
            End If

            ProgressBarControl1.PerformStep()
            ProgressBarControl1.Update()
            If chkPersonGroup2.Checked Then
                Try
                    DT = DataProvider.PersonGroup2_GetAll()
                    DT.TableName = "PersonGroup1"
                    ' A failure here is listed in the summary.
                    MS.PersonGroup2_Update(DT, DongleCode)
                Catch ex As Exception
                    SendDataErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "PersonGroup2"))
                End Try
            End If

            ProgressBarControl1.PerformStep()
            ProgressBarControl1.Update()
            If chkPerson.Checked Then
                ' Same delegation as the stock upload, with False in place of the True passed by
                ' the timer path.
                UpdatePerson(False, SendDataErrList)
            End If

            ProgressBarControl1.PerformStep()
            ProgressBarControl1.Update()
            If VisitScaduleCHK.Checked Then
                Try
                    DT = DataProvider.VisitScadule_GetAll()
                    DT.TableName = "VisitScadule"
                    MS.VisitScadule_Update(DT, DongleCode)
                Catch ex As Exception
                    SendDataErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "VisitScadule"))
                End Try
            End If

            ProgressBarControl1.PerformStep()
            ProgressBarControl1.Update()
            ' Sale history goes up in blocks of 50 rows. Each block is marked confirmed locally
            ' only after the server answers "ok", so unconfirmed rows can be picked up again
            ' later.
            If chkSaleHistory.Checked Then
                Try
                    DT = DataProvider.PersonSaleHistory_GetAll()
                    If Not DT Is Nothing AndAlso DT.Rows.Count > 0 Then
                        Dim LoopNo As Integer = 0
                        Dim Result As String = ""
                        Dim BlockRowNo As Integer = 50
                        Dim Moadel As Integer = DT.Rows.Count Mod BlockRowNo
                        ' Block count example: 120 rows gives remainder 20, so LoopNo = (120 - 20)
                        ' / 50 + 1 = 3 blocks of 50, 50 and 20. For 100 rows the remainder is 0
                        ' and LoopNo = 2. With 30 rows (fewer than 50), LoopNo is 1 and the block
                        ' size shrinks to 30.
                        If BlockRowNo > DT.Rows.Count Then
                            LoopNo = 1
                            BlockRowNo = DT.Rows.Count
                        Else
                            LoopNo = IIf(Moadel = 0, (DT.Rows.Count / BlockRowNo), (DT.Rows.Count - Moadel) / BlockRowNo + 1)
                        End If
                        For i As Integer = 0 To LoopNo - 1
                            ' Skip and Take cut the i-th block from the full table, and
                            ' CopyToDataTable builds a separate table for it. The last block may
                            ' be shorter than BlockRowNo.
                            Dim tempDT As DataTable = DT.AsEnumerable.Skip(i * BlockRowNo).Take(BlockRowNo).CopyToDataTable
                            tempDT.TableName = "LastDocDetail"
                            Result = MS.PersonDocDetail_Update(tempDT, DongleCode)
                            If Result = "ok" Then
                                DataProvider.PersonHistory_UpdateConfirm(tempDT)
                            Else
                                ' A block that fails gets one retry after a two-second pause. If
                                ' the retry also fails, one error entry is added and the loop
                                ' moves on to the next block.
                                Threading.Thread.Sleep(2000)
                                Result = MS.PersonDocDetail_Update(tempDT, DongleCode)
                                If Result = "ok" Then
                                    DataProvider.PersonHistory_UpdateConfirm(tempDT)
                                Else
                                    SendDataErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "LastDocDetail"))
                                End If
                            End If
                        Next

                    End If

                    ' After the uploads, rows reported as deleted locally are removed on the
                    ' server by key. They are marked confirmed locally only if the delete call
                    ' returns without throwing.
                    DT = DataProvider.PersonSaleHistory_Delete()
                    If Not DT Is Nothing AndAlso DT.Rows.Count > 0 Then
                        Dim DeleteArr As New List(Of VisitorAndroidService.PersonDocDetail)
                        For Each dr As DataRow In DT.Rows
                            Dim Doc As New VisitorAndroidService.PersonDocDetail
                            Doc.Fk_AccountSyscode = dr("Fk_AccountSyscode")
                            Doc.SysCode = dr("SysCode")
                            ' The Specified flags are set to True so the service proxy includes
                            ' these value fields in the request; left False, they would be left
                            ' out.
                            Doc.Fk_AccountSyscodeSpecified = True
                            Doc.SysCodeSpecified = True
                            DeleteArr.Add(Doc)
                        Next
                        MS.PersonDocDetail_Delete(DeleteArr.ToArray, DongleCode)
                        DataProvider.PersonSaleHistory_DeleteConfirm(DT)
                    End If
                Catch ex As Exception
                    SendDataErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "PersonSaleHistory"))
                End Try
            End If

            ' Invoice history follows the same batching, retry and delete-confirm pattern as sale
            ' history, using the "LastInvoice" table name and InvoiceSerialNo as the delete key.
            ' No progress step comes before this block.
            If InvoiceListCHK.Checked Then
                Try
                    DT = DataProvider.Invoice_GetAll()
                    If Not DT Is Nothing AndAlso DT.Rows.Count > 0 Then
                        Dim LoopNo As Integer = 0
                        Dim Result As String = ""
                        Dim BlockRowNo As Integer = 50
                        Dim Moadel As Integer = DT.Rows.Count Mod BlockRowNo
                        If BlockRowNo > DT.Rows.Count Then
                            LoopNo = 1
                            BlockRowNo = DT.Rows.Count
                        Else
                            LoopNo = IIf(Moadel = 0, (DT.Rows.Count / BlockRowNo), (DT.Rows.Count - Moadel) / BlockRowNo + 1)
                        End If
                        For i As Integer = 0 To LoopNo - 1
                            Dim tempDT As DataTable = DT.AsEnumerable.Skip(i * BlockRowNo).Take(BlockRowNo).CopyToDataTable
                            tempDT.TableName = "LastInvoice"
                            Result = MS.InvoiceHistoryUpdate(tempDT, DongleCode)

                            If Result = "ok" Then
                                DataProvider.InvoiceHistory_UpdateConfirm(tempDT)
                            Else
                                Threading.Thread.Sleep(2000)
                                Result = MS.InvoiceHistoryUpdate(tempDT, DongleCode)
                                If Result = "ok" Then
                                    DataProvider.InvoiceHistory_UpdateConfirm(tempDT)
                                Else
                                    SendDataErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "InvoiceList"))
                                End If
                            End If
                        Next
                    End If
                    ' This delete step runs even if some upload blocks failed, because only an
                    ' exception skips the rest of this Try.
                    DT = DataProvider.InvoiceHistory_Deleted()
                    If Not DT Is Nothing AndAlso DT.Rows.Count > 0 Then
                        Dim DeleteArr As New List(Of VisitorAndroidService.InvoiceHistory)
                        For Each dr As DataRow In DT.Rows
                            Dim INVoice As New VisitorAndroidService.InvoiceHistory
                            INVoice.InvoiceSerialNo = dr("InvoiceSerialNo")
                            INVoice.InvoiceSerialNoSpecified = True
                            DeleteArr.Add(INVoice)
                        Next
                        MS.InvoiceHistory_Delete(DeleteArr.ToArray, DongleCode)
                        DataProvider.InvoiceHistory_DeleteConfirm(DT)
                    End If
                Catch ex As Exception
                    SendDataErrList.Add(String.Format(My.Resources.AndroidSendDataErr, "InvoiceList"))
                End Try
            End If

            ProgressBarControl1.PerformStep()
            ProgressBarControl1.Update()

            ' Builds the summary with each failure on its own line, starting after a leading
            ' newline, and inserts it into the error resource text. An empty list shows the
            ' success message instead.
            If SendDataErrList.Count > 0 Then
                Dim ErrMsg As String = vbNewLine
                For Each ErrItem As String In SendDataErrList
                    ErrMsg += ErrItem + vbNewLine
                Next
                MyMsgBox(String.Format(My.Resources.AndroidSendErr, ErrMsg), MsgBoxStyle.Exclamation, "", Nothing, "")
            Else
                MyMsgBox(My.Resources.SuccecfulAction, MsgBoxStyle.OkOnly, "", Nothing, "")
            End If
            ' The bar is reset only when the sequence reaches this point. If the outer Catch runs,
            ' the bar keeps its last position.
            ProgressBarControl1.EditValue = 0

        Catch ex As Exception
            ' Catches anything thrown outside the per-section handlers, such as a progress bar
            ' call, and reports it with the current method's identity attached.
            MyErrorMsgBox(ex, "", False, EmailErrMsg(ex, System.Reflection.MethodBase.GetCurrentMethod, ""))
        End Try

    End Sub
End Class
